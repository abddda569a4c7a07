' Prepares a form for entering a new numbered bill, asks for confirmation before adding it, and
' writes single rows to database tables. Label16_Click resets the form: it takes the next bill
' number, rebuilds the billshow scratch table with blank rows, binds it to the grid and applies
' defaults and user permissions. Label13_Click opens the GroupBox6 confirmation panel, and
' Label55_Click closes that panel and runs whichever handler the shared action value names. The
' insert_record routines each open their own SqlConnection, bind every value as a text parameter
' named @t1 onward, and close the connection in Finally. Some of them rethrow a failure after
' showing it and the others only show it, and the handlers share form-level state such as action,
' round_data and now_number_bill12.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the GroupBox6 panel and then runs the step that the form-level action value has
    ''' queued, so one click both dismisses the panel and continues the chosen step.
    ''' </summary>
    Private Sub Label55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label55.Click
        ' g is declared but never assigned, so Label62_MouseMove receives Nothing as its mouse
        ' arguments on this path and must not read them.
        Dim g As MouseEventArgs
        Call Label62_MouseMove(sender, g)
        GroupBox6.Visible = False
        xxxl = 0
        ' Value 1 runs Label10_Click, 2 runs Label9_Click and 3 runs Label17_Click, and any other
        ' value runs none of them. The original sender and e are passed on, so those handlers see
        ' Label55 as the sender.
        If action = 1 Then
            Call Label10_Click(sender, e)
        ElseIf action = 2 Then
            Call Label9_Click(sender, e)
        ElseIf action = 3 Then
            Call Label17_Click(sender, e)
        End If
        ' action is cleared only after the chosen handler returns, so that handler still sees the
        ' pending value while it runs. A later click on Label55 only hides the panel until
        ' something sets action again.
        action = 0
    End Sub

    ''' <summary>
    ''' Either blocks adding, by showing GroupBox23 and disabling the add, delete and update
    ''' controls, or opens the GroupBox6 confirmation panel that Label55_Click later closes.
    ''' </summary>
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click
        ' The check through c_dem runs only when demo1 is 1. With any other demo1 value the
        ' handler goes straight to the confirmation panel.
        If demo1 = 1 Then
            Call c_dem("bill4")
            ' When tajw is "d" after c_dem("bill4") returns, the handler disables Label13,
            ' Label14, Label15 and MenuItem2, MenuItem4 and MenuItem7, then exits before the
            ' confirmation panel is shown. Those controls stay disabled until other code enables
            ' them again, and Label16_Click enables Label13 again.
            If tajw = "d" Then
                GroupBox23.Visible = True
                GroupBox23.BringToFront()
                Label13.Enabled = False
                Label14.Enabled = False
                Label15.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem7.Enabled = False
                Exit Sub
            End If
        End If

        ' BringToFront keeps the panel above any overlapping controls. The label asks whether the
        ' user is sure they want to add this bill.
        GroupBox6.Visible = True
        GroupBox6.BringToFront()
        Label61.Text = "هل تريد بالتأكيد إضافة هذه الفاتورة"
        ' Selecting Button8 gives it keyboard focus, so pressing Enter or Space acts on the
        ' confirmation without the mouse.
        Button8.Select()
    End Sub

    ''' <summary>
    ''' Inserts one row of 33 text values into table_name through the CSUD connection string. There
    ''' is no column list, so the values fill the table's columns in declared order, and the number
    ''' and order of the arguments must match that table's layout.
    ''' </summary>
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, _
            ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, _
            ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, _
            ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)

        ' oCmd is not declared here, so it belongs to the wider class and each call replaces it.
        ' Only its Connection is used, and the INSERT itself runs through oCmdInsert on that same
        ' connection.
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        ' The table name is joined into the SQL text as is, while every value travels as a
        ' parameter. Each parameter is typed from a .NET String, so SQL Server converts it to the
        ' column's type when the row is written.
        Dim strSQL As String = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33)"
        Dim oCmdInsert As New SqlCommand(strSQL, oCmd.Connection)
        ' If(t1, "") turns a Nothing argument into empty text, so a missing value reaches the
        ' server as an empty string and never as NULL. The same holds for every other value here.
        oCmdInsert.Parameters.AddWithValue("@t1", If(t1, ""))
        oCmdInsert.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmdInsert.Parameters.AddWithValue("@t3", If(t3, ""))
        oCmdInsert.Parameters.AddWithValue("@t4", If(t4, ""))
        oCmdInsert.Parameters.AddWithValue("@t5", If(t5, ""))
        oCmdInsert.Parameters.AddWithValue("@t6", If(t6, ""))
        oCmdInsert.Parameters.AddWithValue("@t7", If(t7, ""))
        oCmdInsert.Parameters.AddWithValue("@t8", If(t8, ""))
        oCmdInsert.Parameters.AddWithValue("@t9", If(t9, ""))
        oCmdInsert.Parameters.AddWithValue("@t10", If(t10, ""))
        oCmdInsert.Parameters.AddWithValue("@t11", If(t11, ""))
        oCmdInsert.Parameters.AddWithValue("@t12", If(t12, ""))
        oCmdInsert.Parameters.AddWithValue("@t13", If(t13, ""))
        oCmdInsert.Parameters.AddWithValue("@t14", If(t14, ""))
        oCmdInsert.Parameters.AddWithValue("@t15", If(t15, ""))
        oCmdInsert.Parameters.AddWithValue("@t16", If(t16, ""))
        oCmdInsert.Parameters.AddWithValue("@t17", If(t17, ""))
        oCmdInsert.Parameters.AddWithValue("@t18", If(t18, ""))
        oCmdInsert.Parameters.AddWithValue("@t19", If(t19, ""))
        oCmdInsert.Parameters.AddWithValue("@t20", If(t20, ""))
        oCmdInsert.Parameters.AddWithValue("@t21", If(t21, ""))
        oCmdInsert.Parameters.AddWithValue("@t22", If(t22, ""))
        oCmdInsert.Parameters.AddWithValue("@t23", If(t23, ""))
        oCmdInsert.Parameters.AddWithValue("@t24", If(t24, ""))
        oCmdInsert.Parameters.AddWithValue("@t25", If(t25, ""))
        oCmdInsert.Parameters.AddWithValue("@t26", If(t26, ""))
        oCmdInsert.Parameters.AddWithValue("@t27", If(t27, ""))
        oCmdInsert.Parameters.AddWithValue("@t28", If(t28, ""))
        oCmdInsert.Parameters.AddWithValue("@t29", If(t29, ""))
        oCmdInsert.Parameters.AddWithValue("@t30", If(t30, ""))
        oCmdInsert.Parameters.AddWithValue("@t31", If(t31, ""))
        oCmdInsert.Parameters.AddWithValue("@t32", If(t32, ""))
        oCmdInsert.Parameters.AddWithValue("@t33", If(t33, ""))
        ' A failed insert is shown in a message box and then rethrown, so the caller learns that
        ' the row was not written.
        Try
            ' A new connection is opened for every call and closed in Finally on both success and
            ' failure, so no connection stays open between inserts.
            oCmd.Connection.Open()
            oCmdInsert.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1754")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts seven text values into table_name, using CSQD rather than CSUD, so the row goes
    ''' wherever that connection string points.
    ''' </summary>
    Sub insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)

        Dim strSQL As String = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7)"
        Dim oCmdInsert As New SqlCommand(strSQL, oCmd.Connection)
        oCmdInsert.Parameters.AddWithValue("@t1", If(t1, ""))
        oCmdInsert.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmdInsert.Parameters.AddWithValue("@t3", If(t3, ""))
        oCmdInsert.Parameters.AddWithValue("@t4", If(t4, ""))
        oCmdInsert.Parameters.AddWithValue("@t5", If(t5, ""))
        oCmdInsert.Parameters.AddWithValue("@t6", If(t6, ""))
        oCmdInsert.Parameters.AddWithValue("@t7", If(t7, ""))
        ' A failure is shown in a message box and is not rethrown, so execution returns to the
        ' caller normally and the caller cannot tell whether the row was written.
        Try
            oCmd.Connection.Open()
            oCmdInsert.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts 19 text values into table_name through CSQD. Nothing becomes empty text, and the
    ''' values fill the table's columns in declared order.
    ''' </summary>
    Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, _
                    ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, _
                    ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)

        Dim strSQL As String = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19)"
        Dim oCmdInsert As New SqlCommand(strSQL, oCmd.Connection)
        oCmdInsert.Parameters.AddWithValue("@t1", If(t1, ""))
        oCmdInsert.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmdInsert.Parameters.AddWithValue("@t3", If(t3, ""))
        oCmdInsert.Parameters.AddWithValue("@t4", If(t4, ""))
        oCmdInsert.Parameters.AddWithValue("@t5", If(t5, ""))
        oCmdInsert.Parameters.AddWithValue("@t6", If(t6, ""))
        oCmdInsert.Parameters.AddWithValue("@t7", If(t7, ""))
        oCmdInsert.Parameters.AddWithValue("@t8", If(t8, ""))
        oCmdInsert.Parameters.AddWithValue("@t9", If(t9, ""))
        oCmdInsert.Parameters.AddWithValue("@t10", If(t10, ""))
        oCmdInsert.Parameters.AddWithValue("@t11", If(t11, ""))
        oCmdInsert.Parameters.AddWithValue("@t12", If(t12, ""))
        oCmdInsert.Parameters.AddWithValue("@t13", If(t13, ""))
        oCmdInsert.Parameters.AddWithValue("@t14", If(t14, ""))
        oCmdInsert.Parameters.AddWithValue("@t15", If(t15, ""))
        oCmdInsert.Parameters.AddWithValue("@t16", If(t16, ""))
        oCmdInsert.Parameters.AddWithValue("@t17", If(t17, ""))
        oCmdInsert.Parameters.AddWithValue("@t18", If(t18, ""))
        oCmdInsert.Parameters.AddWithValue("@t19", If(t19, ""))
        ' As in insert_record2, an error is only shown and then swallowed, and the connection is
        ' still closed in Finally.
        Try
            oCmd.Connection.Open()
            oCmdInsert.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a 74-value row of mixed String, Decimal and Integer arguments through CSUD. Numeric
    ''' arguments are sent as text made by CStr and string arguments as text with Nothing replaced
    ''' by "", so every parameter reaches the server as a string.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As Decimal, ByVal t5 As Decimal, ByVal t6 As Decimal, ByVal t7 As Decimal,
           ByVal t8 As Decimal, ByVal t9 As Decimal, ByVal t10 As Decimal, ByVal t11 As Decimal, ByVal t12 As Decimal, ByVal t13 As Decimal, ByVal t14 As Decimal, ByVal t15 As Decimal,
           ByVal t16 As Decimal, ByVal t17 As Decimal, ByVal t18 As Decimal, ByVal t19 As Decimal, ByVal t20 As Decimal, ByVal t21 As Decimal, ByVal t22 As Integer, ByVal t23 As Decimal,
           ByVal t24 As Decimal, ByVal t25 As Decimal, ByVal t26 As String, ByVal t27 As Decimal, ByVal t28 As Decimal, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String,
           ByVal t32 As Decimal, ByVal t33 As Decimal, ByVal t34 As String, ByVal t35 As String, ByVal t36 As Decimal, ByVal t37 As Integer, ByVal t38 As Decimal, ByVal t39 As Decimal,
           ByVal t40 As Decimal, ByVal t41 As String, ByVal t42 As Decimal, ByVal t43 As String, ByVal t44 As String, ByVal t45 As Integer, ByVal t46 As String, ByVal t47 As String,
           ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As Integer, ByVal t53 As String, ByVal t54 As Integer, ByVal t55 As String,
           ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String,
           ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34,@t35,@t36,@t37,@t38,@t39,@t40,@t41,@t42,@t43,@t44,@t45,@t46,@t47,@t48,@t49,@t50,@t51,@t52,@t53,@t54,@t55,@t56,@t57,@t58,@t59,@t60,@t61,@t62,@t63,@t64,@t65,@t66,@t67,@t68,@t69,@t70,@t71,@t72,@t73,@t74)"
        Dim oCmdInsert As New SqlCommand(strSQL, oCmd.Connection)
        oCmdInsert.Parameters.AddWithValue("@t1", If(t1, ""))
        oCmdInsert.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmdInsert.Parameters.AddWithValue("@t3", If(t3, ""))
        ' CStr formats a Decimal with the current culture's decimal separator. For example, 12.5
        ' becomes "12.5" under a culture that uses a point and "12,5" under one that uses a comma,
        ' and the server then has to convert that text to the column type.
        oCmdInsert.Parameters.AddWithValue("@t4", CStr(t4))
        oCmdInsert.Parameters.AddWithValue("@t5", CStr(t5))
        oCmdInsert.Parameters.AddWithValue("@t6", CStr(t6))
        oCmdInsert.Parameters.AddWithValue("@t7", CStr(t7))
        oCmdInsert.Parameters.AddWithValue("@t8", CStr(t8))
        oCmdInsert.Parameters.AddWithValue("@t9", CStr(t9))
        oCmdInsert.Parameters.AddWithValue("@t10", CStr(t10))
        oCmdInsert.Parameters.AddWithValue("@t11", CStr(t11))
        oCmdInsert.Parameters.AddWithValue("@t12", CStr(t12))
        oCmdInsert.Parameters.AddWithValue("@t13", CStr(t13))
        oCmdInsert.Parameters.AddWithValue("@t14", CStr(t14))
        oCmdInsert.Parameters.AddWithValue("@t15", CStr(t15))
        oCmdInsert.Parameters.AddWithValue("@t16", CStr(t16))
        oCmdInsert.Parameters.AddWithValue("@t17", CStr(t17))
        oCmdInsert.Parameters.AddWithValue("@t18", CStr(t18))
        oCmdInsert.Parameters.AddWithValue("@t19", CStr(t19))
        oCmdInsert.Parameters.AddWithValue("@t20", CStr(t20))
        oCmdInsert.Parameters.AddWithValue("@t21", CStr(t21))
        ' t22 is an Integer, so CStr gives plain digits with no separator. For example, 7 is sent
        ' as "7".
        oCmdInsert.Parameters.AddWithValue("@t22", CStr(t22))
        oCmdInsert.Parameters.AddWithValue("@t23", CStr(t23))
        oCmdInsert.Parameters.AddWithValue("@t24", CStr(t24))
        oCmdInsert.Parameters.AddWithValue("@t25", CStr(t25))
        ' t26 is one of the String arguments scattered among the numeric ones, so it gets the
        ' Nothing-to-empty rule instead of CStr. Callers must keep each argument's position
        ' matched to its column.
        oCmdInsert.Parameters.AddWithValue("@t26", If(t26, ""))
        oCmdInsert.Parameters.AddWithValue("@t27", CStr(t27))
        oCmdInsert.Parameters.AddWithValue("@t28", CStr(t28))
        oCmdInsert.Parameters.AddWithValue("@t29", If(t29, ""))
        oCmdInsert.Parameters.AddWithValue("@t30", If(t30, ""))
        oCmdInsert.Parameters.AddWithValue("@t31", If(t31, ""))
        oCmdInsert.Parameters.AddWithValue("@t32", CStr(t32))
        oCmdInsert.Parameters.AddWithValue("@t33", CStr(t33))
        oCmdInsert.Parameters.AddWithValue("@t34", If(t34, ""))
        oCmdInsert.Parameters.AddWithValue("@t35", If(t35, ""))
        oCmdInsert.Parameters.AddWithValue("@t36", CStr(t36))
        oCmdInsert.Parameters.AddWithValue("@t37", CStr(t37))
        oCmdInsert.Parameters.AddWithValue("@t38", CStr(t38))
        oCmdInsert.Parameters.AddWithValue("@t39", CStr(t39))
        oCmdInsert.Parameters.AddWithValue("@t40", CStr(t40))
        oCmdInsert.Parameters.AddWithValue("@t41", If(t41, ""))
        oCmdInsert.Parameters.AddWithValue("@t42", CStr(t42))
        oCmdInsert.Parameters.AddWithValue("@t43", If(t43, ""))
        oCmdInsert.Parameters.AddWithValue("@t44", If(t44, ""))
        oCmdInsert.Parameters.AddWithValue("@t45", CStr(t45))
        oCmdInsert.Parameters.AddWithValue("@t46", If(t46, ""))
        oCmdInsert.Parameters.AddWithValue("@t47", If(t47, ""))
        oCmdInsert.Parameters.AddWithValue("@t48", If(t48, ""))
        oCmdInsert.Parameters.AddWithValue("@t49", If(t49, ""))
        oCmdInsert.Parameters.AddWithValue("@t50", If(t50, ""))
        oCmdInsert.Parameters.AddWithValue("@t51", If(t51, ""))
        oCmdInsert.Parameters.AddWithValue("@t52", CStr(t52))
        oCmdInsert.Parameters.AddWithValue("@t53", If(t53, ""))
        oCmdInsert.Parameters.AddWithValue("@t54", CStr(t54))
        oCmdInsert.Parameters.AddWithValue("@t55", If(t55, ""))
        oCmdInsert.Parameters.AddWithValue("@t56", If(t56, ""))
        oCmdInsert.Parameters.AddWithValue("@t57", If(t57, ""))
        oCmdInsert.Parameters.AddWithValue("@t58", If(t58, ""))
        oCmdInsert.Parameters.AddWithValue("@t59", If(t59, ""))
        oCmdInsert.Parameters.AddWithValue("@t60", If(t60, ""))
        oCmdInsert.Parameters.AddWithValue("@t61", If(t61, ""))
        oCmdInsert.Parameters.AddWithValue("@t62", If(t62, ""))
        oCmdInsert.Parameters.AddWithValue("@t63", If(t63, ""))
        oCmdInsert.Parameters.AddWithValue("@t64", If(t64, ""))
        oCmdInsert.Parameters.AddWithValue("@t65", If(t65, ""))
        oCmdInsert.Parameters.AddWithValue("@t66", If(t66, ""))
        oCmdInsert.Parameters.AddWithValue("@t67", If(t67, ""))
        oCmdInsert.Parameters.AddWithValue("@t68", If(t68, ""))
        oCmdInsert.Parameters.AddWithValue("@t69", If(t69, ""))
        oCmdInsert.Parameters.AddWithValue("@t70", If(t70, ""))
        oCmdInsert.Parameters.AddWithValue("@t71", If(t71, ""))
        oCmdInsert.Parameters.AddWithValue("@t72", If(t72, ""))
        oCmdInsert.Parameters.AddWithValue("@t73", If(t73, ""))
        oCmdInsert.Parameters.AddWithValue("@t74", If(t74, ""))
        ' Unlike most of the insert routines, this one shows the error and then rethrows it, so a
        ' caller's own Try block sees the failure and can stop its remaining steps.
        Try
            oCmd.Connection.Open()
            oCmdInsert.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts 78 text values into table_name through CSUD. Every argument is a String with Nothing
    ''' turned into "", and the count must match the target table's column count.
    ''' </summary>
    Sub insert_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String,
           ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String,
           ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String,
           ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String,
           ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String,
           ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String,
           ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String,
           ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String,
           ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34,@t35,@t36,@t37,@t38,@t39,@t40,@t41,@t42,@t43,@t44,@t45,@t46,@t47,@t48,@t49,@t50,@t51,@t52,@t53,@t54,@t55,@t56,@t57,@t58,@t59,@t60,@t61,@t62,@t63,@t64,@t65,@t66,@t67,@t68,@t69,@t70,@t71,@t72,@t73,@t74,@t75,@t76,@t77,@t78)"
        Dim oCmdInsert As New SqlCommand(strSQL, oCmd.Connection)
        oCmdInsert.Parameters.AddWithValue("@t1", If(t1, ""))
        oCmdInsert.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmdInsert.Parameters.AddWithValue("@t3", If(t3, ""))
        oCmdInsert.Parameters.AddWithValue("@t4", If(t4, ""))
        oCmdInsert.Parameters.AddWithValue("@t5", If(t5, ""))
        oCmdInsert.Parameters.AddWithValue("@t6", If(t6, ""))
        oCmdInsert.Parameters.AddWithValue("@t7", If(t7, ""))
        oCmdInsert.Parameters.AddWithValue("@t8", If(t8, ""))
        oCmdInsert.Parameters.AddWithValue("@t9", If(t9, ""))
        oCmdInsert.Parameters.AddWithValue("@t10", If(t10, ""))
        oCmdInsert.Parameters.AddWithValue("@t11", If(t11, ""))
        oCmdInsert.Parameters.AddWithValue("@t12", If(t12, ""))
        oCmdInsert.Parameters.AddWithValue("@t13", If(t13, ""))
        oCmdInsert.Parameters.AddWithValue("@t14", If(t14, ""))
        oCmdInsert.Parameters.AddWithValue("@t15", If(t15, ""))
        oCmdInsert.Parameters.AddWithValue("@t16", If(t16, ""))
        oCmdInsert.Parameters.AddWithValue("@t17", If(t17, ""))
        oCmdInsert.Parameters.AddWithValue("@t18", If(t18, ""))
        oCmdInsert.Parameters.AddWithValue("@t19", If(t19, ""))
        oCmdInsert.Parameters.AddWithValue("@t20", If(t20, ""))
        oCmdInsert.Parameters.AddWithValue("@t21", If(t21, ""))
        oCmdInsert.Parameters.AddWithValue("@t22", If(t22, ""))
        oCmdInsert.Parameters.AddWithValue("@t23", If(t23, ""))
        oCmdInsert.Parameters.AddWithValue("@t24", If(t24, ""))
        oCmdInsert.Parameters.AddWithValue("@t25", If(t25, ""))
        oCmdInsert.Parameters.AddWithValue("@t26", If(t26, ""))
        oCmdInsert.Parameters.AddWithValue("@t27", If(t27, ""))
        oCmdInsert.Parameters.AddWithValue("@t28", If(t28, ""))
        oCmdInsert.Parameters.AddWithValue("@t29", If(t29, ""))
        oCmdInsert.Parameters.AddWithValue("@t30", If(t30, ""))
        oCmdInsert.Parameters.AddWithValue("@t31", If(t31, ""))
        oCmdInsert.Parameters.AddWithValue("@t32", If(t32, ""))
        oCmdInsert.Parameters.AddWithValue("@t33", If(t33, ""))
        oCmdInsert.Parameters.AddWithValue("@t34", If(t34, ""))
        oCmdInsert.Parameters.AddWithValue("@t35", If(t35, ""))
        oCmdInsert.Parameters.AddWithValue("@t36", If(t36, ""))
        oCmdInsert.Parameters.AddWithValue("@t37", If(t37, ""))
        oCmdInsert.Parameters.AddWithValue("@t38", If(t38, ""))
        oCmdInsert.Parameters.AddWithValue("@t39", If(t39, ""))
        oCmdInsert.Parameters.AddWithValue("@t40", If(t40, ""))
        oCmdInsert.Parameters.AddWithValue("@t41", If(t41, ""))
        oCmdInsert.Parameters.AddWithValue("@t42", If(t42, ""))
        oCmdInsert.Parameters.AddWithValue("@t43", If(t43, ""))
        oCmdInsert.Parameters.AddWithValue("@t44", If(t44, ""))
        oCmdInsert.Parameters.AddWithValue("@t45", If(t45, ""))
        oCmdInsert.Parameters.AddWithValue("@t46", If(t46, ""))
        oCmdInsert.Parameters.AddWithValue("@t47", If(t47, ""))
        oCmdInsert.Parameters.AddWithValue("@t48", If(t48, ""))
        oCmdInsert.Parameters.AddWithValue("@t49", If(t49, ""))
        oCmdInsert.Parameters.AddWithValue("@t50", If(t50, ""))
        oCmdInsert.Parameters.AddWithValue("@t51", If(t51, ""))
        oCmdInsert.Parameters.AddWithValue("@t52", If(t52, ""))
        oCmdInsert.Parameters.AddWithValue("@t53", If(t53, ""))
        oCmdInsert.Parameters.AddWithValue("@t54", If(t54, ""))
        oCmdInsert.Parameters.AddWithValue("@t55", If(t55, ""))
        oCmdInsert.Parameters.AddWithValue("@t56", If(t56, ""))
        oCmdInsert.Parameters.AddWithValue("@t57", If(t57, ""))
        oCmdInsert.Parameters.AddWithValue("@t58", If(t58, ""))
        oCmdInsert.Parameters.AddWithValue("@t59", If(t59, ""))
        oCmdInsert.Parameters.AddWithValue("@t60", If(t60, ""))
        oCmdInsert.Parameters.AddWithValue("@t61", If(t61, ""))
        oCmdInsert.Parameters.AddWithValue("@t62", If(t62, ""))
        oCmdInsert.Parameters.AddWithValue("@t63", If(t63, ""))
        oCmdInsert.Parameters.AddWithValue("@t64", If(t64, ""))
        oCmdInsert.Parameters.AddWithValue("@t65", If(t65, ""))
        oCmdInsert.Parameters.AddWithValue("@t66", If(t66, ""))
        oCmdInsert.Parameters.AddWithValue("@t67", If(t67, ""))
        oCmdInsert.Parameters.AddWithValue("@t68", If(t68, ""))
        oCmdInsert.Parameters.AddWithValue("@t69", If(t69, ""))
        oCmdInsert.Parameters.AddWithValue("@t70", If(t70, ""))
        oCmdInsert.Parameters.AddWithValue("@t71", If(t71, ""))
        oCmdInsert.Parameters.AddWithValue("@t72", If(t72, ""))
        oCmdInsert.Parameters.AddWithValue("@t73", If(t73, ""))
        oCmdInsert.Parameters.AddWithValue("@t74", If(t74, ""))
        oCmdInsert.Parameters.AddWithValue("@t75", If(t75, ""))
        oCmdInsert.Parameters.AddWithValue("@t76", If(t76, ""))
        oCmdInsert.Parameters.AddWithValue("@t77", If(t77, ""))
        oCmdInsert.Parameters.AddWithValue("@t78", If(t78, ""))
        ' The error is shown in a message box and then dropped, so the caller carries on as if the
        ' insert had succeeded.
        Try
            oCmd.Connection.Open()
            oCmdInsert.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1946")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts six values through CSUD. The two Integer arguments, t1 and t3, are sent as CStr text
    ''' and the four strings have Nothing replaced by "".
    ''' </summary>
    Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6)"
        Dim oCmdInsert As New SqlCommand(strSQL, oCmd.Connection)
        oCmdInsert.Parameters.AddWithValue("@t1", CStr(t1))
        oCmdInsert.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmdInsert.Parameters.AddWithValue("@t3", CStr(t3))
        oCmdInsert.Parameters.AddWithValue("@t4", If(t4, ""))
        oCmdInsert.Parameters.AddWithValue("@t5", If(t5, ""))
        oCmdInsert.Parameters.AddWithValue("@t6", If(t6, ""))
        ' A failure is shown and swallowed here too, so callers get no exception back from this
        ' routine.
        Try
            oCmd.Connection.Open()
            oCmdInsert.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Inserts a 26-value row of Integer, Decimal and String arguments through CSUD. Numbers are
    ''' turned to text by CStr under the current culture and strings have Nothing replaced by "",
    ''' all in the table's column order.
    ''' </summary>
    Sub insert_record7(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As String, ByVal t4 As Integer, ByVal t5 As Integer, ByVal t6 As Decimal,
         ByVal t7 As String, ByVal t8 As Decimal, ByVal t9 As Integer, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As Decimal, ByVal t14 As Decimal,
         ByVal t15 As String, ByVal t16 As Integer, ByVal t17 As Decimal, ByVal t18 As Integer, ByVal t19 As Decimal, ByVal t20 As Decimal, ByVal t21 As Decimal, ByVal t22 As String,
         ByVal t23 As Integer, ByVal t24 As String, ByVal t25 As String, ByVal t26 As Integer)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26)"
        Dim oCmdInsert As New SqlCommand(strSQL, oCmd.Connection)
        oCmdInsert.Parameters.AddWithValue("@t1", CStr(t1))
        oCmdInsert.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmdInsert.Parameters.AddWithValue("@t3", If(t3, ""))
        oCmdInsert.Parameters.AddWithValue("@t4", CStr(t4))
        oCmdInsert.Parameters.AddWithValue("@t5", CStr(t5))
        oCmdInsert.Parameters.AddWithValue("@t6", CStr(t6))
        oCmdInsert.Parameters.AddWithValue("@t7", If(t7, ""))
        oCmdInsert.Parameters.AddWithValue("@t8", CStr(t8))
        oCmdInsert.Parameters.AddWithValue("@t9", CStr(t9))
        oCmdInsert.Parameters.AddWithValue("@t10", If(t10, ""))
        oCmdInsert.Parameters.AddWithValue("@t11", If(t11, ""))
        oCmdInsert.Parameters.AddWithValue("@t12", If(t12, ""))
        oCmdInsert.Parameters.AddWithValue("@t13", CStr(t13))
        oCmdInsert.Parameters.AddWithValue("@t14", CStr(t14))
        oCmdInsert.Parameters.AddWithValue("@t15", If(t15, ""))
        oCmdInsert.Parameters.AddWithValue("@t16", CStr(t16))
        oCmdInsert.Parameters.AddWithValue("@t17", CStr(t17))
        oCmdInsert.Parameters.AddWithValue("@t18", CStr(t18))
        oCmdInsert.Parameters.AddWithValue("@t19", CStr(t19))
        oCmdInsert.Parameters.AddWithValue("@t20", CStr(t20))
        oCmdInsert.Parameters.AddWithValue("@t21", CStr(t21))
        oCmdInsert.Parameters.AddWithValue("@t22", If(t22, ""))
        oCmdInsert.Parameters.AddWithValue("@t23", CStr(t23))
        oCmdInsert.Parameters.AddWithValue("@t24", If(t24, ""))
        oCmdInsert.Parameters.AddWithValue("@t25", If(t25, ""))
        oCmdInsert.Parameters.AddWithValue("@t26", CStr(t26))
        ' The error is reported and swallowed, and the connection is closed in Finally whether or
        ' not the insert succeeded.
        Try
            oCmd.Connection.Open()
            oCmdInsert.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Resets the form for a new bill: it assigns the next bill number and date, clears the
    ''' billshow table and fills it with blank rows for the grid, sets default payment choices and
    ''' totals, and then enables controls according to the user's permission flags. Any exception
    ''' stops the rest of the reset and is shown in a message box, which can leave the form only
    ''' partly prepared.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click
        Try
            ' gr is set before the round_data check, so it is 1 even when the handler exits early.
            gr = 1
            ' When round_data is 2 nothing else is reset. The number, grid and control states keep
            ' their previous values.
            If round_data = 2 Then
                Exit Sub
            End If
            first = 0
            Label13.Enabled = True
            ' The new number is read from new_number right after get_number("bill4") runs. For
            ' example, if new_number is 41 the new bill gets number 42, and if it is 0 the new
            ' bill gets number 1.
            Call get_number("bill4")

            now_number_bill12 = new_number + 1
            TextBox1.Text = now_number_bill12
            Label13.Enabled = True

            Label115.Visible = False
            Label116.Visible = False


            come = 1

            ' The bill date comes from the form-level new_date, not from the current clock.
            DateTimePicker1.Value = new_date
            Label14.Enabled = False
            Label15.Enabled = False
            Label44.Enabled = False
            MenuItem2.Enabled = False
            MenuItem3.Enabled = False
            MenuItem4.Enabled = False
            MenuItem5.Enabled = False

            ' MenuItem7 is enabled here, but the permission checks further down can disable it
            ' again, so those checks decide its final state.
            MenuItem7.Enabled = True
            MenuItem20.Enabled = False

            ' billshow is emptied first so the blank rows below are the only rows the grid shows.
            Call delet_record100("billshow")

            ' The loop runs for i = 0 through 60 inclusive, so it adds 61 blank rows of twelve
            ' empty fields each.
            For i = 0 To 60
                insert_record100("billshow", "", "", "", "", "", "", "", "", "", "", "", "")
            Next
            ' The table is read back through a new adapter and DataSet, and the grid binds to this
            ' fresh copy rather than to the rows just inserted.
            strSQL100 = "select * from billshow "
            data_adapter100 = New SqlDataAdapter(strSQL100, CSUD)
            data_set100 = New DataSet()
            data_adapter100.Fill(data_set100)
            ' kk100 holds the index of the last row, so it is 60 when the table holds only the 61
            ' blank rows, and -1 if the table came back empty.
            kk100 = data_set100.Tables(0).Rows.Count - 1


            ' use_valid = 1 takes priority over use_kind. Otherwise use_kind 0 and 1 choose
            ' between the other two display routines, and any other use_kind value calls none of
            ' them.
            If use_valid = 1 Then
                DisplayResults55()

            ElseIf use_kind = 0 Then
                DisplayResults_use_kind()

            ElseIf use_kind = 1 Then
                DisplayResults1()
            End If

            ' The grid is bound after the chosen display routine has run, so whatever that routine
            ' prepares is in place when the table is shown.
            DataGrid1.DataSource = data_set100.Tables(0)

            TextBox2.Text = ""
            ComboBox2.Text = drepayp
            ' ComboBox1 keeps its current text when repayw is a single space, and takes repayw
            ' otherwise.
            If repayw <> " " Then
                ComboBox1.Text = repayw
            End If
            ComboBox7.Text = m_rebuy
            ComboBox8.Text = m_fdis_r
            ComboBox9.Text = m_tran_rb

            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox6.Text = "0"
            TextBox7.Text = ""
            Label2.Text = "0"
            Label22.Text = "0"
            Label48.Text = "0"
            Label23.Text = "0"
            Label24.Text = "0"

            ' TextBox2 has just been cleared, so new_balance receives empty text as its first
            ' argument together with the new bill number.
            Call new_balance(TextBox2.Text.Trim, TextBox1.Text)
            ' TextBox8 and Label48 are set to "0" after new_balance returns, so any value it left
            ' in them is replaced.
            TextBox8.Text = "0"
            Label48.Text = "0"

            car = 0

            ' rbdis 0, 1 and 2 check RadioButton1, RadioButton3 and RadioButton4. Any other value
            ' leaves the radio buttons as they were.
            If rbdis = 0 Then
                RadioButton1.Checked = True
            ElseIf rbdis = 1 Then
                RadioButton3.Checked = True
            ElseIf rbdis = 2 Then
                RadioButton4.Checked = True
            End If

            ' For the cash payment method ("نقدي"), ComboBox4 takes repaybox and focus goes to
            ' TextBox3. For any other method ComboBox4 is cleared and focus goes to TextBox2.
            If repayw = "نقدي" Then
                ComboBox4.Text = repaybox
                TextBox3.Focus()
            Else
                ComboBox4.Text = ""
                TextBox2.Focus()

            End If
            ' The "1" and "0" branches do the same thing: they select the grid and put the current
            ' cell at row 0, column 0. Any other rbbar value leaves the focus set above.
            If rbbar = "1" Then
                DataGrid1.Select()
                DataGrid1.CurrentCell = New DataGridCell(0, 0)
            ElseIf rbbar = "0" Then
                DataGrid1.Select()
                DataGrid1.CurrentCell = New DataGridCell(0, 0)

            End If
            ListBox3.Items.Clear()
            ' Each permission flag of "0" disables the matching label and menu item. Because these
            ' checks run after the enabling lines above, they decide the final state of those
            ' controls.
            If urebuya = "0" Or demo = "1" Or round_data = "2" Then
                Label13.Enabled = False
                MenuItem7.Enabled = False
            End If
            If urebuyd = "0" Then
                Label14.Enabled = False
                MenuItem2.Enabled = False
            End If

            If urebuyu = "0" Then
                Label15.Enabled = False
                MenuItem4.Enabled = False
            End If

            If urebuyp = "0" Then
                Label44.Enabled = False
                MenuItem20.Enabled = False
            End If

            Label78.Text = user_name
            DomainUpDown1.Text = "1"
            ' A first bill (number 1) disables all four navigation labels, Label9 to Label12. A
            ' higher number, such as 42, enables Label9 and Label10 and keeps Label11 and Label12
            ' disabled. A value below 1 matches neither branch and leaves them unchanged.
            If now_number_bill12 = "1" Then
                Label9.Enabled = False
                Label10.Enabled = False
                Label11.Enabled = False
                Label12.Enabled = False
            ElseIf now_number_bill12 > 1 Then
                Label9.Enabled = True
                Label10.Enabled = True
                Label11.Enabled = False
                Label12.Enabled = False
            End If
            y = 0
            add_update = 0



            ' The form-level add, add_update and car values are reset so that later steps treat
            ' the form as holding a new, unsaved bill.
            add = "yes"
            Label115.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4566")
        End Try

    End Sub


End Class
