' Drives a serial device and writes rows to SQL Server. drawer and drawer1 share one module-level
' SerialPort, and each port branch does the same steps: set the port number and line settings,
' open the port, write a short output, then close it, so the port is held only for one call. The
' three record routines each open a new SqlConnection, bind their string arguments as positional
' parameters @p1, @p2 and so on through AddParameters, and run one INSERT or UPDATE. Every routine
' reports failures in a message box instead of throwing, so a caller cannot tell from the call
' whether it worked.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DesktopSerialIO
Imports DesktopSerialIO.SerialIO
Module Module7

    ''' <summary>
    ''' Shared by drawer and drawer1. Its CommPort and line settings persist between calls, so each
    ''' branch sets all of them again before opening rather than relying on what an earlier call
    ''' left behind.
    ''' </summary>
    Dim WithEvents SerialPort As New SerialIO.SerialPort
    Dim ReceiveBuffer As New System.Text.StringBuilder(32768)

    Public f34s1 As String
    ''' <summary>
    ''' Chooses its action from the module-level value bas24. Values 1 to 4 open the COM port of
    ''' that number at 9600 bit/s with RTS and DTR raised, then send the single character with code
    ''' 1. Value 5 launches a batch file through Shell, and 6 or any other value does nothing. It is
    ''' declared without a return type and has no Return, so it yields Nothing as Object.
    ''' </summary>
    Public Function drawer()

        Try

            ' bas24 is read on each call, so changing it elsewhere takes effect on the next call
            ' without any reinitialising here.
            If bas24 = 1 Then

                With SerialPort
                    ' A failed port assignment is reported but does not stop the branch. Execution
                    ' goes on with whatever CommPort the shared object already held, so the open
                    ' below either uses that earlier port or throws into the outer Catch.
                    Try
                        .CommPort = 1
                    Catch ex As Exception
                        MsgBox("Unable to assign commport", MsgBoxStyle.Critical)
                    End Try

                    .BitRate = 9600
                    .RTSEnable = True
                    .DTREnable = True
                    .EnableOnComm = True
                    ' Opening can fail in two ways. It can throw, which lands in the outer Catch,
                    ' or it can leave PortOpen False. The check below covers the second case, and
                    ' the PortOpen guards that follow then skip both the write and the close.
                    .PortOpen = True
                    If .PortOpen = False Then
                        MsgBox("Unable to open serial port")
                    End If
                End With

                With SerialPort
                    ' Output is attempted only while the port is open. A write that throws jumps
                    ' to the outer Catch, which closes the port before reporting.
                    If .PortOpen = True Then .Output(Chr(&H1))
                End With

                With SerialPort
                    ' Closing right after the write releases the port, so the next call to drawer
                    ' or drawer1 starts from a closed port and configures it afresh.
                    If .PortOpen = True Then
                        .PortOpen = False
                    End If
                End With

            ElseIf bas24 = 2 Then

                ' Same sequence as the bas24 = 1 branch but with CommPort 2. The four port
                ' branches differ only in the port number, so a change to the line settings has to
                ' be made in each of them.
                With SerialPort

                    Try
                        .CommPort = 2
                    Catch ex As Exception
                        MsgBox("Unable to assign commport", MsgBoxStyle.Critical)
                    End Try

                    .BitRate = 9600
                    .RTSEnable = True
                    .DTREnable = True
                    .EnableOnComm = True
                    .PortOpen = True
                    If .PortOpen = False Then
                        MsgBox("Unable to open serial port")
                    End If
                End With

                With SerialPort
                    If .PortOpen = True Then .Output(Chr(&H1))
                End With

                With SerialPort
                    If .PortOpen = True Then
                        .PortOpen = False
                    End If
                End With
            ElseIf bas24 = 3 Then

                ' Same sequence again with CommPort 3.
                With SerialPort

                    Try
                        .CommPort = 3
                    Catch ex As Exception
                        MsgBox("Unable to assign commport", MsgBoxStyle.Critical)
                    End Try

                    .BitRate = 9600
                    .RTSEnable = True
                    .DTREnable = True
                    .EnableOnComm = True
                    .PortOpen = True
                    If .PortOpen = False Then
                        MsgBox("Unable to open serial port")
                    End If
                End With

                With SerialPort
                    If .PortOpen = True Then .Output(Chr(&H1))
                End With

                With SerialPort
                    If .PortOpen = True Then
                        .PortOpen = False
                    End If
                End With
            ElseIf bas24 = 4 Then

                ' Same sequence again with CommPort 4.
                With SerialPort
                    Try
                        .CommPort = 4
                    Catch ex As Exception
                        MsgBox("Unable to assign commport", MsgBoxStyle.Critical)
                    End Try

                    .BitRate = 9600
                    .RTSEnable = True
                    .DTREnable = True
                    .EnableOnComm = True
                    .PortOpen = True
                    If .PortOpen = False Then
                        MsgBox("Unable to open serial port")
                    End If
                End With

                With SerialPort
                    If .PortOpen = True Then .Output(Chr(&H1))
                End With

                With SerialPort
                    If .PortOpen = True Then
                        .PortOpen = False
                    End If
                End With
            ElseIf bas24 = 5 Then

                ' Shell starts the batch file and returns without waiting for it, so drawer may
                ' return while the script is still running. A missing file raises an exception
                ' that goes to the outer Catch.
                Call Shell("c:\t.bat", AppWinStyle.NormalFocus)

            ElseIf bas24 = 6 Then

            End If


        Catch ex As Exception
            ' A failed write leaves the shared port open; it is closed here so the next call can set it up again.
            If SerialPort.PortOpen = True Then SerialPort.PortOpen = False

            ' Every failure in the branches ends here. The user first sees a fixed right-aligned
            ' notice, then the exception text under the title DorroRio - M1061, as two separate
            ' dialogs.
            MsgBox("عذراً لا يوجد درج كاشير سيريل مربوط عبر منفذ تسلسلي مربوط مع الجهاز", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - M1061")

        End Try

    End Function


    ''' <summary>
    ''' Sends the text t1 to a serial device chosen by the module-level value bas27. Values 1 or 2
    ''' open that COM port with the same 9600 bit/s, RTS and DTR settings as drawer. 0 and any other
    ''' value send nothing. Like drawer, it returns Nothing and reports errors only through message
    ''' boxes.
    ''' </summary>
    Public Function drawer1(ByVal t1 As String)

        Try
            ' bas27 = 0 is an explicit empty branch, so with 0 or any value other than 1 and 2,
            ' drawer1 returns without touching the port.
            If bas27 = 0 Then

            ElseIf bas27 = 1 Then

                With SerialPort

                    ' As in drawer, a failed assignment is only reported, and the open below
                    ' proceeds with the port number already held by the shared object.
                    Try
                        .CommPort = 1
                    Catch ex As Exception
                        MsgBox("Unable to assign commport", MsgBoxStyle.Critical)
                    End Try

                    .BitRate = 9600
                    .RTSEnable = True
                    .DTREnable = True
                    .EnableOnComm = True
                    .PortOpen = True
                    If .PortOpen = False Then
                        MsgBox("Unable to open serial port")
                    End If
                End With
                With SerialPort
                    ' In a single-line If, both statements joined by the colon depend on the
                    ' condition, so character code 12 goes out first and t1 follows in the same
                    ' open session. For t1 = "TOTAL 5.00" that is 1 + 10 = 11 characters written.
                    If .PortOpen = True Then .Output(Chr(&HC)) : .Output(t1)
                End With

                With SerialPort
                    ' The port is closed after each message, so every call to drawer1 does its own
                    ' open and close.
                    If .PortOpen = True Then
                        .PortOpen = False
                    End If
                End With

            ElseIf bas27 = 2 Then

                ' Identical to the bas27 = 1 branch except for CommPort 2.
                With SerialPort

                    Try
                        .CommPort = 2
                    Catch ex As Exception
                        MsgBox("Unable to assign commport", MsgBoxStyle.Critical)
                    End Try

                    .BitRate = 9600
                    .RTSEnable = True
                    .DTREnable = True
                    .EnableOnComm = True
                    .PortOpen = True
                    If .PortOpen = False Then
                        MsgBox("Unable to open serial port")
                    End If
                End With
                With SerialPort
                    If .PortOpen = True Then .Output(Chr(&HC)) : .Output(t1)
                End With

                With SerialPort
                    If .PortOpen = True Then
                        .PortOpen = False
                    End If
                End With

            End If


        Catch ex As Exception
            ' Mirrors the handler in drawer: the port is shut before the message, so later calls
            ' to either serial routine start from a closed port.
            If SerialPort.PortOpen = True Then SerialPort.PortOpen = False
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - M1062")
        End Try

    End Function

    Private Sub AddParameters(ByVal cmd As SqlCommand, ByVal ParamArray values() As String)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next
    End Sub

    ''' <summary>
    ''' Inserts one row of 50 string values into table_name over the connection string CSAD. The
    ''' statement lists no columns, so the table must have exactly 50 columns whose order matches t1
    ''' to t50. With any other column count SQL Server rejects the statement, and the error shows
    ''' only as a message box.
    ''' </summary>
    Sub insert_record1001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)


        ' Replaces whatever oCmd held with a new command and connection. Only its Connection is
        ' used here; the statement itself runs on oCmd1, which is bound to that same connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSAD)

        Dim oCmd1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            ' Opening inside the Try means an unreachable server is reported in the message box.
            ' The Finally still runs, and closing a SqlConnection that never opened does not
            ' throw.
            oCmd.Connection.Open()

            ' table_name is concatenated into the text as given, so it must be an exact table
            ' name. Only the 50 values travel as parameters.
            oCmd1.CommandText = "insert into " & table_name & " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29,@p30,@p31,@p32,@p33,@p34,@p35,@p36,@p37,@p38,@p39,@p40,@p41,@p42,@p43,@p44,@p45,@p46,@p47,@p48,@p49,@p50)"
            AddParameters(oCmd1, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50)

            oCmd1.ExecuteNonQuery()

        Catch ex As Exception
            ' After the message the sub returns normally, so a caller continues as if the row had
            ' been written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5660")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    Sub insert_record1002(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String)


        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSAD)

        Dim strQuery As String
        strQuery = "insert into " & table_name & " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29,@p30,@p31,@p32,@p33,@p34,@p35,@p36,@p37,@p38,@p39,@p40,@p41,@p42,@p43,@p44,@p45,@p46,@p47,@p48,@p49,@p50,@p51,@p52,@p53,@p54,@p55,@p56,@p57,@p58,@p59,@p60,@p61,@p62,@p63,@p64,@p65,@p66,@p67,@p68,@p69,@p70,@p71,@p72,@p73,@p74,@p75,@p76,@p77,@p78,@p79,@p80,@p81,@p82,@p83,@p84,@p85,@p86,@p87,@p88,@p89,@p90,@p91,@p92,@p93,@p94,@p95,@p96,@p97,@p98,@p99,@p100)"

        Dim cmd As New SqlCommand(strQuery, oCmd.Connection)
        ' Parameters are bound before the Try, but only the open and the execute contact the
        ' server, so all server errors still land in the Catch.
        AddParameters(cmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5689")
        Finally
            ' Finally closes the connection whether the insert succeeded or not, so no connection
            ' stays open after a failed statement.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates table_name over the connection string CSUD from 100 name/value pairs. Each odd
    ''' argument is a column name written into the SQL text, and the even argument after it is that
    ''' column's value. The statement has no WHERE clause, so the values are written to every row of
    ''' the table.
    ''' </summary>
    Sub update_record1002(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String)


        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim strQuery As String
        ' Pair k uses argument 2k-1 as the column and @pk as the placeholder. For example, t1 =
        ' "Name" and t2 = "Ali" become Name = @p1 with @p1 = "Ali", and t199 with t200 forms the
        ' last pair, @p100. All 100 names must be real and distinct columns. An empty name leaves
        ' a bare "= @pk", and SQL Server rejects a column set twice in one SET; both errors end in
        ' the message box.
        strQuery = "update " & table_name & " set " & t1 & " = @p1, " & t3 & " = @p2 ," & t5 & " = @p3," & t7 & " = @p4," & t9 & " = @p5," & t11 & " = @p6," & t13 & " = @p7," & t15 & " = @p8," & t17 & " = @p9," & t19 & " = @p10," & t21 & " = @p11," & t23 & " = @p12," & t25 & " = @p13," & t27 & " = @p14," & t29 & " = @p15," & t31 & " = @p16," & t33 & " = @p17," & t35 & " = @p18," & t37 & " = @p19," & t39 & " = @p20," & t41 & " = @p21," & t43 & " = @p22," & t45 & " = @p23," & t47 & " = @p24," & t49 & " = @p25," & t51 & " = @p26," & t53 & " = @p27," & t55 & " = @p28," & t57 & " = @p29," & t59 & " = @p30," & t61 & " = @p31," & t63 & " = @p32," & t65 & " = @p33," & t67 & " = @p34," & t69 & " = @p35," & t71 & " = @p36," & t73 & " = @p37," & t75 & " = @p38," & t77 & " = @p39," & t79 & " = @p40," & t81 & " = @p41," & t83 & " = @p42," & t85 & " = @p43," & t87 & " = @p44," & t89 & " = @p45," & t91 & " = @p46," & t93 & " = @p47," & t95 & " = @p48," & t97 & " = @p49," & t99 & " = @p50," & t101 & " = @p51," & t103 & " = @p52," & t105 & " = @p53," & t107 & " = @p54," & t109 & " = @p55," & t111 & " = @p56," & t113 & " = @p57," & t115 & " = @p58," & t117 & " = @p59," & t119 & " = @p60," & t121 & " = @p61," & t123 & " = @p62," & t125 & " = @p63," & t127 & " = @p64," & t129 & " = @p65," & t131 & " = @p66," & t133 & " = @p67," & t135 & " = @p68," & t137 & " = @p69," & t139 & " = @p70," & t141 & " = @p71," & t143 & " = @p72," & t145 & " = @p73," & t147 & " = @p74," & t149 & " = @p75," & t151 & " = @p76," & t153 & " = @p77," & t155 & " = @p78," & t157 & " = @p79," & t159 & " = @p80," & t161 & " = @p81," & t163 & " = @p82," & t165 & " = @p83," & t167 & " = @p84," & t169 & " = @p85," & t171 & " = @p86," & t173 & " = @p87," & t175 & " = @p88," & t177 & " = @p89," & t179 & " = @p90," & t181 & " = @p91," & t183 & " = @p92," & t185 & " = @p93," & t187 & " = @p94," & t189 & " = @p95," & t191 & " = @p96," & t193 & " = @p97," & t195 & " = @p98," & t197 & " = @p99," & t199 & " = @p100"


        Dim cmd As New SqlCommand(strQuery, oCmd.Connection)
        ' Only the even arguments are bound, in the same order as the placeholders above, so
        ' AddParameters numbers t2 as @p1 and t200 as @p100.
        AddParameters(cmd, t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, t42, t44, t46, t48, t50, t52, t54, t56, t58, t60, t62, t64, t66, t68, t70, t72, t74, t76, t78, t80, t82, t84, t86, t88, t90, t92, t94, t96, t98, t100, t102, t104, t106, t108, t110, t112, t114, t116, t118, t120, t122, t124, t126, t128, t130, t132, t134, t136, t138, t140, t142, t144, t146, t148, t150, t152, t154, t156, t158, t160, t162, t164, t166, t168, t170, t172, t174, t176, t178, t180, t182, t184, t186, t188, t190, t192, t194, t196, t198, t200)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5691")
        Finally
            ' The connection is closed in every case, whether after a successful update or after
            ' the message box.
            oCmd.Connection.Close()
        End Try

    End Sub

End Module
