Imports System.Data.SqlClient

Partial Public Class Form251

    Inherits System.Windows.Forms.Form

    Dim data_adapter20 As SqlDataAdapter
    Dim data_row20 As DataRow
    Dim kk20 As Integer
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        Lode_inv = "L"
        Process3_Exited(sender, e)
    End Sub
    Public Sub Insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"'" + t1 + "'" + "," + _
"'" + t2 + "'" + "," + _
"'" + t3 + "'" + "," + _
"'" + t4 + "'" + "," + _
"'" + t5 + "'" + "," + _
"'" + t6 + "'" + "," + _
"'" + t7 + "'" + "," + _
"'" + t8 + "'" + "," + _
"'" + t9 + "'" + "," + _
"'" + t10 + "'" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4941")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    Public Sub Update_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, _
                             ByVal t5 As String, ByVal t6 As String)
        Dim c_strInsertString As String = "update " + _
table_name + " set " + t1 + " = '" + t2 + "'," + t3 + " = '" + t4 + "' where " + t5 + " = '" + t6 + "'"

        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        Try
            oCmd.Connection.Open()     ' Open the connection
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2588")
        Finally
            oCmd.Connection.Close() ' Close the connection
        End Try

    End Sub
    Public Sub Insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"'" + t1 + "'" + "," + _
"'" + t2 + "'" + "," + _
"'" + t3 + "'" + "," + _
"'" + t4 + "'" + "," + _
"'" + t5 + "'" + "," + _
"'" + t6 + "'" + "," + _
"'" + t7 + "'" + "," + _
"'" + t8 + "'" + "," + _
"'" + t9 + "'" + "," + _
"'" + t10 + "'" + "," + _
"'" + t11 + "'" + "," + _
"'" + t12 + "'" + "," + _
"'" + t13 + "'" + "," + _
"'" + t14 + "'" + "," + _
"'" + t15 + "'" + "," + _
"'" + t16 + "'" + "," + _
"'" + t17 + "'" + "," + _
"'" + t18 + "'" + "," + _
"'" + t19 + "'" + "," + _
"'" + t20 + "'" + "," + _
"'" + t21 + "'" + "," + _
"'" + t22 + "'" + "," + _
"'" + t23 + "'" + "," + _
"'" + t24 + "'" + "," + _
"'" + t25 + "'" + "," + _
"'" + t26 + "'" + "," + _
"'" + t27 + "'" + "," + _
"'" + t28 + "'" + "," + _
"'" + t29 + "'" + "," + _
"'" + t30 + "'" + "," + _
"'" + t31 + "'" + "," + _
"'" + t32 + "'" + "," + _
"'" + t33 + "'" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2558")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Public Sub Insert_record30(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String)
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"'" + t1 + "'" + "," + _
"'" + t2 + "'" + "," + _
"'" + t3 + "'" + "," + _
"'" + t4 + "'" + "," + _
"'" + t5 + "'" + "," + _
"'" + t6 + "'" + "," + _
"'" + t7 + "'" + "," + _
"'" + t8 + "'" + "," + _
"'" + t9 + "'" + "," + _
"'" + t10 + "'" + "," + _
"'" + t11 + "'" + "," + _
"'" + t12 + "'" + "," + _
"'" + t13 + "'" + "," + _
"'" + t14 + "'" + "," + _
"'" + t15 + "'" + "," + _
"'" + t16 + "'" + "," + _
"'" + t17 + "'" + "," + _
"'" + t18 + "'" + "," + _
"'" + t19 + "'" + "," + _
"'" + t20 + "'" + "," + _
"'" + t21 + "'" + "," + _
"'" + t22 + "'" + "," + _
"'" + t23 + "'" + "," + _
"'" + t24 + "'" + "," + _
"'" + t25 + "'" + "," + _
"'" + t26 + "'" + "," + _
"'" + t27 + "'" + "," + _
"'" + t28 + "'" + "," + _
"'" + t29 + "'" + "," + _
"'" + t30 + "'" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4140")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Public Sub Update_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, _
                           ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)
        Dim c_strInsertString As String = "update " + _
table_name + " set " + t1 + " = '" + t2 + "'," + t3 + " = '" + t4 + "'," + t5 + " = '" + t6 + "' where " + t7 + " = '" + t8 + "'"

        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        Try
            oCmd.Connection.Open()     ' Open the connection
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A5296")
        Finally
            oCmd.Connection.Close() ' Close the connection

        End Try
        Exit Sub
    End Sub
    Public Sub Insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String)
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"'" + t1 + "'" + "," + _
"'" + t2 + "'" + "," + _
"'" + t3 + "'" + "," + _
"'" + t4 + "'" + "," + _
"'" + t5 + "'" + "," + _
"'" + t6 + "'" + "," + _
"'" + t7 + "'" + "," + _
"'" + t8 + "'" + "," + _
"'" + t9 + "'" + "," + _
"'" + t10 + "'" + "," + _
"'" + t11 + "'" + "," + _
"'" + t12 + "'" + "," + _
"'" + t13 + "'" + "," + _
"'" + t14 + "'" + "," + _
"'" + t15 + "'" + "," + _
"'" + t16 + "'" + "," + _
"'" + t17 + "'" + "," + _
"'" + t18 + "'" + "," + _
"'" + t19 + "'" + "," + _
"'" + t20 + "'" + "," + _
"'" + t21 + "'" + "," + _
"'" + t22 + "'" + "," + _
"'" + t23 + "'" + "," + _
"'" + t24 + "'" + "," + _
"'" + t25 + "'" + "," + _
"'" + t26 + "'" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2559")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    Public Sub Insert_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"'" + t1 + "'" + "," + _
"'" + t2 + "'" + "," + _
"'" + t3 + "'" + "," + _
"'" + t4 + "'" + "," + _
"'" + t5 + "'" + "," + _
"'" + t6 + "'" + "," + _
"'" + t7 + "'" + "," + _
"'" + t8 + "'" + "," + _
"'" + t9 + "'" + "," + _
"'" + t10 + "'" + "," + _
"'" + t11 + "'" + "," + _
"'" + t12 + "'" + "," + _
"'" + t13 + "'" + "," + _
"'" + t14 + "'" + "," + _
"'" + t15 + "'" + "," + _
"'" + t16 + "'" + "," + _
"'" + t17 + "'" + "," + _
"'" + t18 + "'" + "," + _
"'" + t19 + "'" + "," + _
"'" + t20 + "'" + "," + _
"'" + t21 + "'" + "," + _
"'" + t22 + "'" + "," + _
"'" + t23 + "'" + "," + _
"'" + t24 + "'" + "," + _
"'" + t25 + "'" + "," + _
"'" + t26 + "'" + "," + _
"'" + t27 + "'" + "," + _
"'" + t28 + "'" + "," + _
"'" + t29 + "'" + "," + _
"'" + t30 + "'" + "," + _
"'" + t31 + "'" + "," + _
"'" + t32 + "'" + "," + _
"'" + t33 + "'" + "," + _
"'" + t34 + "'" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2560")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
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
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"'" + t1 + "'" + "," + _
"'" + t2 + "'" + "," + _
"'" + t3 + "'" + "," + _
"'" + t4 + "'" + "," + _
"'" + t5 + "'" + "," + _
"'" + t6 + "'" + "," + _
"'" + t7 + "'" + "," + _
"'" + t8 + "'" + "," + _
"'" + t9 + "'" + "," + _
"'" + t10 + "'" + "," + _
"'" + t11 + "'" + "," + _
"'" + t12 + "'" + "," + _
"'" + t13 + "'" + "," + _
"'" + t14 + "'" + "," + _
"'" + t15 + "'" + "," + _
"'" + t16 + "'" + "," + _
"'" + t17 + "'" + "," + _
"'" + t18 + "'" + "," + _
"'" + t19 + "'" + "," + _
"'" + t20 + "'" + "," + _
"'" + t21 + "'" + "," + _
"'" + t22 + "'" + "," + _
"'" + t23 + "'" + "," + _
"'" + t24 + "'" + "," + _
"'" + t25 + "'" + "," + _
"'" + t26 + "'" + "," + _
"'" + t27 + "'" + "," + _
"'" + t28 + "'" + "," + _
"'" + t29 + "'" + "," + _
"'" + t30 + "'" + "," + _
"'" + t31 + "'" + "," + _
"'" + t32 + "'" + "," + _
"'" + t33 + "'" + "," + _
"'" + t34 + "'" + "," + _
"'" + t35 + "'" + "," + _
"'" + t36 + "'" + "," + _
"'" + t37 + "'" + "," + _
"'" + t38 + "'" + "," + _
"'" + t39 + "'" + "," + _
"'" + t40 + "'" + "," + _
"'" + t41 + "'" + "," + _
"'" + t42 + "'" + "," + _
"'" + t43 + "'" + "," + _
"'" + t44 + "'" + "," + _
"'" + t45 + "'" + "," + _
"'" + t46 + "'" + "," + _
"'" + t47 + "'" + "," + _
"'" + t48 + "'" + "," + _
"'" + t49 + "'" + "," + _
"'" + t50 + "'" + "," + _
"'" + t51 + "'" + "," + _
"'" + t52 + "'" + "," + _
"'" + t53 + "'" + "," + _
"'" + t54 + "'" + "," + _
"'" + t55 + "'" + "," + _
"'" + t56 + "'" + "," + _
"'" + t57 + "'" + "," + _
"'" + t58 + "'" + "," + _
"'" + t59 + "'" + "," + _
"'" + t60 + "'" + "," + _
"'" + t61 + "'" + "," + _
"'" + t62 + "'" + "," + _
"'" + t63 + "'" + "," + _
"'" + t64 + "'" + "," + _
"'" + t65 + "'" + "," + _
"'" + t66 + "'" + "," + _
"'" + t67 + "'" + "," + _
"'" + t68 + "'" + "," + _
"'" + t69 + "'" + "," + _
"'" + t70 + "'" + "," + _
"'" + t71 + "'" + "," + _
"'" + t72 + "'" + "," + _
"'" + t73 + "'" + "," + _
"'" + t74 + "'" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2665")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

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
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)

        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
        "( " + _
        "'" + t1 + "'" + "," + _
        "'" + t2 + "'" + "," + _
        "'" + t3 + "'" + "," + _
        "'" + t4 + "'" + "," + _
        "'" + t5 + "'" + "," + _
        "'" + t6 + "'" + "," + _
        "'" + t7 + "'" + "," + _
        "'" + t8 + "'" + "," + _
        "'" + t9 + "'" + "," + _
        "'" + t10 + "'" + "," + _
        "'" + t11 + "'" + "," + _
        "'" + t12 + "'" + "," + _
        "'" + t13 + "'" + "," + _
        "'" + t14 + "'" + "," + _
        "'" + t15 + "'" + "," + _
        "'" + t16 + "'" + "," + _
        "'" + t17 + "'" + "," + _
        "'" + t18 + "'" + "," + _
        "'" + t19 + "'" + "," + _
        "'" + t20 + "'" + "," + _
        "'" + t21 + "'" + "," + _
        "'" + t22 + "'" + "," + _
        "'" + t23 + "'" + "," + _
        "'" + t24 + "'" + "," + _
        "'" + t25 + "'" + "," + _
        "'" + t26 + "'" + "," + _
        "'" + t27 + "'" + "," + _
        "'" + t28 + "'" + "," + _
        "'" + t29 + "'" + "," + _
        "'" + t30 + "'" + "," + _
        "'" + t31 + "'" + "," + _
        "'" + t32 + "'" + "," + _
        "'" + t33 + "'" + "," + _
        "'" + t34 + "'" + "," + _
        "'" + t35 + "'" + "," + _
        "'" + t36 + "'" + "," + _
        "'" + t37 + "'" + "," + _
        "'" + t38 + "'" + "," + _
        "'" + t39 + "'" + "," + _
        "'" + t40 + "'" + "," + _
        "'" + t41 + "'" + "," + _
        "'" + t42 + "'" + "," + _
        "'" + t43 + "'" + "," + _
        "'" + t44 + "'" + "," + _
        "'" + t45 + "'" + "," + _
        "'" + t46 + "'" + "," + _
        "'" + t47 + "'" + "," + _
        "'" + t48 + "'" + "," + _
        "'" + t49 + "'" + "," + _
        "'" + t50 + "'" + "," + _
        "'" + t51 + "'" + "," + _
        "'" + t52 + "'" + "," + _
        "'" + t53 + "'" + "," + _
        "'" + t54 + "'" + "," + _
        "'" + t55 + "'" + "," + _
        "'" + t56 + "'" + "," + _
        "'" + t57 + "'" + "," + _
        "'" + t58 + "'" + "," + _
        "'" + t59 + "'" + "," + _
        "'" + t60 + "'" + "," + _
        "'" + t61 + "'" + "," + _
        "'" + t62 + "'" + "," + _
        "'" + t63 + "'" + "," + _
        "'" + t64 + "'" + "," + _
        "'" + t65 + "'" + "," + _
        "'" + t66 + "'" + "," + _
        "'" + t67 + "'" + "," + _
        "'" + t68 + "'" + "," + _
        "'" + t69 + "'" + "," + _
        "'" + t70 + "'" + "," + _
        "'" + t71 + "'" + "," + _
        "'" + t72 + "'" + "," + _
        "'" + t73 + "'" + "," + _
        "'" + t74 + "'" + "," + _
        "'" + t75 + "'" + "," + _
        "'" + t76 + "'" + "," + _
        "'" + t77 + "'" + "," + _
        "'" + t78 + "'" + "," + _
        "'" + t79 + "'" + "," + _
        "'" + t80 + "'" + "," + _
        "'" + t81 + "'" + "," + _
        "'" + t82 + "'" + "," + _
        "'" + t83 + "'" + "," + _
        "'" + t84 + "'" + "," + _
        "'" + t85 + "'" + "," + _
        "'" + t86 + "'" + "," + _
        "'" + t87 + "'" + "," + _
        "'" + t88 + "'" + "," + _
        "'" + t89 + "'" + "," + _
        "'" + t90 + "'" + "," + _
        "'" + t91 + "'" + "," + _
        "'" + t92 + "'" + "," + _
        "'" + t93 + "'" + "," + _
        "'" + t94 + "'" + "," + _
        "'" + t95 + "'" + "," + _
        "'" + t96 + "'" + "," + _
        "'" + t97 + "'" + "," + _
        "'" + t98 + "'" + "," + _
        "'" + t99 + "'" + "," + _
        "'" + t100 + "'" + "," + _
        "'" + t101 + "'" + "," + _
        "'" + t102 + "'" + "," + _
        "'" + t103 + "'" + "," + _
        "'" + t104 + "'" + "," + _
        "'" + t105 + "'" + "," + _
        "'" + t106 + "'" + "," + _
        "'" + t107 + "'" + "," + _
        "'" + t108 + "'" + "," + _
        "'" + t109 + "'" + "," + _
        "'" + t110 + "'" + "," + _
        "'" + t111 + "'" + "," + _
        "'" + t112 + "'" + "," + _
        "'" + t113 + "'" + "," + _
        "'" + t114 + "'" + "," + _
        "'" + t115 + "'" + "," + _
        "'" + t116 + "'" + "," + _
        "'" + t117 + "'" + "," + _
        "'" + t118 + "'" + "," + _
        "'" + t119 + "'" + "," + _
        "'" + t120 + "'" + "," + _
        "'" + t121 + "'" + "," + _
        "'" + t122 + "'" + "," + _
        "'" + t123 + "'" + "," + _
        "'" + t124 + "'" + "," + _
        "'" + t125 + "'" + "," + _
        "'" + t126 + "'" + "," + _
        "'" + t127 + "'" + "," + _
        "'" + t128 + "'" + "," + _
        "'" + t129 + "'" + "," + _
        "'" + t130 + "'" + "," + _
        "'" + t131 + "'" + "," + _
        "'" + t132 + "'" + "," + _
        "'" + t133 + "'" + "," + _
        "'" + t134 + "'" + "," + _
        "'" + t135 + "'" + "," + _
        "'" + t136 + "'" + "," + _
        "'" + t137 + "'" + "," + _
        "'" + t138 + "'" + "," + _
        "'" + t139 + "'" + "," + _
        "'" + t140 + "'" + "," + _
        "'" + t141 + "'" + "," + _
        "'" + t142 + "'" + "," + _
        "'" + t143 + "'" + "," + _
        "'" + t144 + "'" + "," + _
        "'" + t145 + "'" + "," + _
        "'" + t146 + "'" + "," + _
        "'" + t147 + "'" + "," + _
        "'" + t148 + "'" + "," + _
        "'" + t149 + "'" + "," + _
        "'" + t150 + "'" + "," + _
        "'" + t151 + "'" + "," + _
        "'" + t152 + "'" + "," + _
        "'" + t153 + "'" + "," + _
        "'" + t154 + "'" + "," + _
        "'" + t155 + "'" + "," + _
        "'" + t156 + "'" + "," + _
        "'" + t157 + "'" + "," + _
        "'" + t158 + "'" + "," + _
        "'" + t159 + "'" + "," + _
        "'" + t160 + "'" + "," + _
        "'" + t161 + "'" + "," + _
        "'" + t162 + "'" + "," + _
        "'" + t163 + "'" + "," + _
        "'" + t164 + "'" + "," + _
        "'" + t165 + "'" + "," + _
        "'" + t166 + "'" + "," + _
        "'" + t167 + "'" + "," + _
        "'" + t168 + "'" + "," + _
        "'" + t169 + "'" + "," + _
        "'" + t170 + "'" + "," + _
        "'" + t171 + "'" + "," + _
        "'" + t172 + "'" + "," + _
        "'" + t173 + "'" + "," + _
        "'" + t174 + "'" + "," + _
        "'" + t175 + "'" + "," + _
        "'" + t176 + "'" + "," + _
        "'" + t177 + "'" + "," + _
        "'" + t178 + "'" + "," + _
        "'" + t179 + "'" + "," + _
        "'" + t180 + "'" + "," + _
        "'" + t181 + "'" + "," + _
        "'" + t182 + "'" + "," + _
        "'" + t183 + "'" + "," + _
        "'" + t184 + "'" + "," + _
        "'" + t185 + "'" + "," + _
        "'" + t186 + "'" + "," + _
        "'" + t187 + "'" + "," + _
        "'" + t188 + "'" + "," + _
        "'" + t189 + "'" + "," + _
        "'" + t190 + "'" + "," + _
        "'" + t191 + "'" + "," + _
        "'" + t192 + "'" + "," + _
        "'" + t193 + "'" + "," + _
        "'" + t194 + "'" + "," + _
        "'" + t195 + "'" + "," + _
        "'" + t196 + "'" + "," + _
        "'" + t197 + "'" + "," + _
        "'" + t198 + "'" + "," + _
        "'" + t199 + "'" + "," + _
        "'" + t200 + "'" + "," + _
        "'" + t201 + "'" + "," + _
        "'" + t202 + "'" + "," + _
        "'" + t203 + "'" + "," + _
        "'" + t204 + "'" + "," + _
        "'" + t205 + "'" + "," + _
        "'" + t206 + "'" + "," + _
        "'" + t207 + "'" + "," + _
        "'" + t208 + "'" + "," + _
        "'" + t209 + "'" + "," + _
        "'" + t210 + "'" + "," + _
        "'" + t211 + "'" + "," + _
        "'" + t212 + "'" + "," + _
        "'" + t213 + "'" + "," + _
        "'" + t214 + "'" + "," + _
        "'" + t215 + "'" + _
        ")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2556")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Dim query20 As String
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Sub Mklfa()
        Dim txt_mklfa, max_mklfa, new_no As String
        Try
            If close_lan = "1" Or close_lan = "3" Then
                txt_mklfa = ComboBox19.Text.Trim
            ElseIf close_lan = "2" Then
                txt_mklfa = ComboBox20.Text.Trim
            End If
            If txt_mklfa = "" Then
                Exit Sub
            End If

            'หาว่ามี mklfa นี้หรือยัง
            If close_lan = "1" Or close_lan = "3" Then
                query20 = "select * from mklfa where mklfa2 = @mklfa" & " and " & "mklfa8 =1"
            ElseIf close_lan = "2" Then
                query20 = "select * from mklfa where mklfa10 = @mklfa" & " and " & "mklfa8 =1"
            End If

            data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa", txt_mklfa)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1

            If kk20 < 0 Then
                'ไม่มีในฐานข้อมูล ให้นำเข้า
                'หาค่า mklfa1 มากสุด +1
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by mklfa1"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1

                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    max_mklfa = data_row1("mklfa1") + 1
                Else
                    max_mklfa = "1"
                End If

                If max_mklfa <= 9 Then
                    new_no = "00" & max_mklfa
                ElseIf max_mklfa <= 99 Then
                    new_no = "0" & max_mklfa
                Else
                    new_no = max_mklfa
                End If
                Insert_record101("mklfa", max_mklfa, txt_mklfa, 1, new_no, 0, "", 1, 1, "", txt_mklfa, "", max_mklfa & " " & txt_mklfa & " " & txt_mklfa, _
                "", "", "", "", "", "", "", "")
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"

                data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ComboBox19.Items.Clear()
                ComboBox20.Items.Clear()

                For i = "0" To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    If i = "0" Then
                        ComboBox19.Items.Add("")
                        ComboBox20.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row20("mklfa2"))
                    ComboBox20.Items.Add(data_row20("mklfa10"))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2441")
        End Try
    End Sub
    Public Sub Insert_record101(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"'" & t1 & "'" + "," + _
"'" + t2 + "'" + "," + _
"'" & t3 & "'" + "," + _
"'" + t4 + "'" + "," + _
"'" + t5 + "'" + "," + _
"'" + t6 + "'" + "," + _
"'" + t7 + "'" + "," + _
"'" + t8 + "'" + "," + _
"'" + t9 + "'" + "," + _
"'" + t10 + "'" + "," + _
"'" + t11 + "'" + "," + _
"'" + t12 + "'" + "," + _
"'" + t13 + "'" + "," + _
"'" + t14 + "'" + "," + _
"'" + t15 + "'" + "," + _
"'" + t16 + "'" + "," + _
"'" + t17 + "'" + "," + _
"'" + t18 + "'" + "," + _
"'" + t19 + "'" + "," + _
"'" + t20 + "'" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2442")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub Insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"'" & t1 & "'" + "," + _
"'" + t2 + "'" + "," + _
"'" & t3 & "'" + "," + _
"'" + t4 + "'" + "," + _
"'" + t5 + "'" + "," + _
"'" + t6 + "'" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2568")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

End Class
