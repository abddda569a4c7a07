' Copies every row of the first table in the shared data set data_set1 into a table whose name is
' the caller's prefix plus "10", one parameterised SQL Server insert per row. insert_basics_n
' walks the rows using the module-level counter ii and the upper index da1, and maps each row's
' named columns into the 300 positional string arguments of insert_record29. insert_record29 opens
' its own connection from CSUD, binds the 300 values as @p1 to @p300 and runs a single insert
' without a column list. Each routine catches its own errors and shows them in a message box
' instead of throwing them back to its caller.
Imports System.Data
Imports System.Data.SqlClient
Partial Module Module3

    ''' <summary>
    ''' Copies rows 0 through da1 of data_set1.Tables(0) into the table name1 &amp; "10". For
    ''' example, name1 = "abc" writes into abc10. The counter and the current row live in the
    ''' module-level ii and data_row1, so this routine overwrites them.
    ''' </summary>
    Public Sub insert_basics_n(name1 As String)
        Try
            ' The counter is reset here because ii is shared module state and may still hold a
            ' value from an earlier loop.
            ii = 0
            ' The bound is inclusive, so da1 has to be the last row index, not the row count. A
            ' da1 of -1 inserts nothing. A da1 past the last row makes Rows(ii) throw after the
            ' earlier rows have already been written.
            Do While ii <= da1
                data_row1 = data_set1.Tables(0).Rows(ii)
                ' Argument order is the column order of the target table. The first 200 arguments
                ' are 146 row columns from bmony to use_valid, then the global ver_pp, the skb
                ' column, a literal 0 (which becomes "0"), aml and bas1 to bas50. The last 100
                ' arguments are empty strings. Each row value is converted to String when it is
                ' passed, so a DBNull column throws here, and the Catch below ends the whole loop.
                insert_record29(name1 & "10", data_row1.Item("bmony"), data_row1.Item("bbox"), data_row1.Item("fdate"), data_row1.Item("comp"), data_row1.Item("uname"), data_row1.Item("pass"), data_row1.Item("use_kind"), data_row1.Item("selp"), data_row1.Item("reselp"), data_row1.Item("payp"), data_row1.Item("repayp"), data_row1.Item("selw"), data_row1.Item("reselw"), data_row1.Item("payw"), data_row1.Item("repayw"), data_row1.Item("selbox"), data_row1.Item("reselbox"), data_row1.Item("paybox"), data_row1.Item("repaybox"), data_row1.Item("sbar"), data_row1.Item("bbar"), data_row1.Item("rsbar"), data_row1.Item("rbbar"), data_row1.Item("smony"), data_row1.Item("pmony"), data_row1.Item("rsmony"), data_row1.Item("rpmony"), data_row1.Item("bbname"), data_row1.Item("bnshow"), data_row1.Item("bbshow"), data_row1.Item("bbashow"), data_row1.Item("bdnshow"), data_row1.Item("bpshow"), data_row1.Item("bushow"), data_row1.Item("bdshow"), data_row1.Item("bsshow"), data_row1.Item("sbname"), data_row1.Item("snshow"), data_row1.Item("sbshow"), data_row1.Item("sbashow"), data_row1.Item("sdnshow"), data_row1.Item("spshow"), data_row1.Item("sushow"), data_row1.Item("sdshow"), data_row1.Item("ssshow"), data_row1.Item("rbbname"), data_row1.Item("rbnshow"), data_row1.Item("rbbshow"), data_row1.Item("rbbashow"), data_row1.Item("rbdnshow"), data_row1.Item("rbpshow"), data_row1.Item("rbushow"), data_row1.Item("rbdshow"), data_row1.Item("rbsshow"), data_row1.Item("rsbname"), data_row1.Item("rsnshow"), data_row1.Item("rsbshow"), data_row1.Item("rsbashow"), data_row1.Item("rsdnshow"), data_row1.Item("rspshow"), data_row1.Item("rsushow"), data_row1.Item("rsdshow"), data_row1.Item("rssshow"), data_row1.Item("fibname"), data_row1.Item("finshow"), data_row1.Item("fibshow"), data_row1.Item("fibashow"), data_row1.Item("fidnshow"), data_row1.Item("fipshow"), data_row1.Item("fiushow"), data_row1.Item("fidshow"), data_row1.Item("fisshow"), data_row1.Item("bunshow"), data_row1.Item("sunshow"), data_row1.Item("rbunshow"), data_row1.Item("rsunshow"), data_row1.Item("fiunshow"), data_row1.Item("dailyss"), data_row1.Item("track"), data_row1.Item("d_payment"), data_row1.Item("fnumshow"), data_row1.Item("snumshow"), data_row1.Item("bnumshow"), data_row1.Item("rsnumshow"), data_row1.Item("rbnumshow"), data_row1.Item("tb_acount"), data_row1.Item("fraction"), data_row1.Item("sdis"), data_row1.Item("bdis"), data_row1.Item("rsdis"), data_row1.Item("rbdis"), data_row1.Item("m_enable"), data_row1.Item("m_sel"), data_row1.Item("m_buy"), data_row1.Item("m_resel"), data_row1.Item("m_rebuy"), data_row1.Item("m_fdis_b"), data_row1.Item("m_fdis_r"), data_row1.Item("m_sdis_s"), data_row1.Item("m_sdis_r"), data_row1.Item("m_tran_s"), data_row1.Item("m_tran_b"), data_row1.Item("m_tran_rs"), data_row1.Item("m_tran_rb"), data_row1.Item("m_fm"), data_row1.Item("agent_s"), data_row1.Item("b_not"), data_row1.Item("s_not"), data_row1.Item("rb_not"), data_row1.Item("rs_not"), data_row1.Item("f_not"), data_row1.Item("r_data"), data_row1.Item("bond_box"), data_row1.Item("bond_nam"), data_row1.Item("bond_num"), data_row1.Item("bond_note"), data_row1.Item("get_box"), data_row1.Item("get_nam"), data_row1.Item("get_num"), data_row1.Item("get_exbal"), data_row1.Item("get_nobal"), data_row1.Item("get_note"), data_row1.Item("pay_box"), data_row1.Item("pay_nam"), data_row1.Item("pay_num"), data_row1.Item("pay_exbal"), data_row1.Item("pay_nobal"), data_row1.Item("pay_note"), data_row1.Item("bal_box"), data_row1.Item("bal_nam"), data_row1.Item("bal_num"), data_row1.Item("bal_exbal"), data_row1.Item("bal_nobal"), data_row1.Item("bal_note"), data_row1.Item("dai_box"), data_row1.Item("dai_nam"), data_row1.Item("dai_num"), data_row1.Item("dai_exbal"), data_row1.Item("dai_nobal"), data_row1.Item("dai_note"), data_row1.Item("bnscub"), data_row1.Item("snscub"), data_row1.Item("rbnscub"), data_row1.Item("rsnscub"), data_row1.Item("fnscub"), data_row1.Item("use_valid"), ver_pp, data_row1.Item("skb"), 0, data_row1.Item("aml"), data_row1.Item("bas1"), data_row1.Item("bas2"), data_row1.Item("bas3"), data_row1.Item("bas4"), data_row1.Item("bas5"), data_row1.Item("bas6"), data_row1.Item("bas7"), data_row1.Item("bas8"), data_row1.Item("bas9"), data_row1.Item("bas10"), data_row1.Item("bas11"), data_row1.Item("bas12"), data_row1.Item("bas13"), data_row1.Item("bas14"), data_row1.Item("bas15"), data_row1.Item("bas16"), data_row1.Item("bas17"), data_row1.Item("bas18"), data_row1.Item("bas19"), data_row1.Item("bas20"), data_row1.Item("bas21"), data_row1.Item("bas22"), data_row1.Item("bas23"), data_row1.Item("bas24"), data_row1.Item("bas25"), data_row1.Item("bas26"), data_row1.Item("bas27"), data_row1.Item("bas28"), data_row1.Item("bas29"), data_row1.Item("bas30"), data_row1.Item("bas31"), data_row1.Item("bas32"), data_row1.Item("bas33"), data_row1.Item("bas34"), data_row1.Item("bas35"), data_row1.Item("bas36"), data_row1.Item("bas37"), data_row1.Item("bas38"), data_row1.Item("bas39"), data_row1.Item("bas40"), data_row1.Item("bas41"), data_row1.Item("bas42"), data_row1.Item("bas43"), data_row1.Item("bas44"), data_row1.Item("bas45"), data_row1.Item("bas46"), data_row1.Item("bas47"), data_row1.Item("bas48"), data_row1.Item("bas49"), data_row1.Item("bas50"),
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "")
                ' Rows that fail inside insert_record29 do not stop the loop, because that routine
                ' handles its own errors. Only failures while reading or converting a row reach
                ' the Catch of this routine.
                ii = ii + 1
            Loop
        Catch ex As Exception
            ' Reaching this point skips every remaining row. Rows inserted before the failure stay
            ' in the table, since no transaction wraps the loop.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2499")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row into table_name, with the 300 arguments bound in order to the table's
    ''' columns. Because the statement has no column list, the table's insertable columns must match
    ''' these 300 values by count and position, or the server rejects the insert.
    ''' </summary>
    Public Sub insert_record29(table_name As String,
        t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String,
        t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String,
        t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String,
        t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String,
        t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String,
        t51 As String, t52 As String, t53 As String, t54 As String, t55 As String, t56 As String, t57 As String, t58 As String, t59 As String, t60 As String,
        t61 As String, t62 As String, t63 As String, t64 As String, t65 As String, t66 As String, t67 As String, t68 As String, t69 As String, t70 As String,
        t71 As String, t72 As String, t73 As String, t74 As String, t75 As String, t76 As String, t77 As String, t78 As String, t79 As String, t80 As String,
        t81 As String, t82 As String, t83 As String, t84 As String, t85 As String, t86 As String, t87 As String, t88 As String, t89 As String, t90 As String,
        t91 As String, t92 As String, t93 As String, t94 As String, t95 As String, t96 As String, t97 As String, t98 As String, t99 As String, t100 As String,
        t101 As String, t102 As String, t103 As String, t104 As String, t105 As String, t106 As String, t107 As String, t108 As String, t109 As String, t110 As String,
        t111 As String, t112 As String, t113 As String, t114 As String, t115 As String, t116 As String, t117 As String, t118 As String, t119 As String, t120 As String,
        t121 As String, t122 As String, t123 As String, t124 As String, t125 As String, t126 As String, t127 As String, t128 As String, t129 As String, t130 As String,
        t131 As String, t132 As String, t133 As String, t134 As String, t135 As String, t136 As String, t137 As String, t138 As String, t139 As String, t140 As String,
        t141 As String, t142 As String, t143 As String, t144 As String, t145 As String, t146 As String, t147 As String, t148 As String, t149 As String, t150 As String,
        t151 As String, t152 As String, t153 As String, t154 As String, t155 As String, t156 As String, t157 As String, t158 As String, t159 As String, t160 As String,
        t161 As String, t162 As String, t163 As String, t164 As String, t165 As String, t166 As String, t167 As String, t168 As String, t169 As String, t170 As String,
        t171 As String, t172 As String, t173 As String, t174 As String, t175 As String, t176 As String, t177 As String, t178 As String, t179 As String, t180 As String,
        t181 As String, t182 As String, t183 As String, t184 As String, t185 As String, t186 As String, t187 As String, t188 As String, t189 As String, t190 As String,
        t191 As String, t192 As String, t193 As String, t194 As String, t195 As String, t196 As String, t197 As String, t198 As String, t199 As String, t200 As String,
        t201 As String, t202 As String, t203 As String, t204 As String, t205 As String, t206 As String, t207 As String, t208 As String, t209 As String, t210 As String,
        t211 As String, t212 As String, t213 As String, t214 As String, t215 As String, t216 As String, t217 As String, t218 As String, t219 As String, t220 As String,
        t221 As String, t222 As String, t223 As String, t224 As String, t225 As String, t226 As String, t227 As String, t228 As String, t229 As String, t230 As String,
        t231 As String, t232 As String, t233 As String, t234 As String, t235 As String, t236 As String, t237 As String, t238 As String, t239 As String, t240 As String,
        t241 As String, t242 As String, t243 As String, t244 As String, t245 As String, t246 As String, t247 As String, t248 As String, t249 As String, t250 As String,
        t251 As String, t252 As String, t253 As String, t254 As String, t255 As String, t256 As String, t257 As String, t258 As String, t259 As String, t260 As String,
        t261 As String, t262 As String, t263 As String, t264 As String, t265 As String, t266 As String, t267 As String, t268 As String, t269 As String, t270 As String,
        t271 As String, t272 As String, t273 As String, t274 As String, t275 As String, t276 As String, t277 As String, t278 As String, t279 As String, t280 As String,
        t281 As String, t282 As String, t283 As String, t284 As String, t285 As String, t286 As String, t287 As String, t288 As String, t289 As String, t290 As String,
        t291 As String, t292 As String, t293 As String, t294 As String, t295 As String, t296 As String, t297 As String, t298 As String, t299 As String, t300 As String)
        ' The command is stored in the module-level oCmd, so any other code that reads oCmd
        ' afterwards sees this command and its connection.
        oCmd = New SqlCommand
        ' A new connection is built from CSUD on every call. A bulk copy through insert_basics_n
        ' therefore opens and closes one connection per row.
        oCmd.Connection = New SqlConnection(CSUD)
        ' The insert itself runs on oCmd1, which shares oCmd's connection. Opening and closing
        ' through oCmd.Connection therefore controls oCmd1 as well.
        Dim oCmd1 As New SqlCommand("", oCmd.Connection)
        Try
            ' An Open failure jumps to the Catch, and no parameters are built.
            oCmd.Connection.Open()
            ' Gathering the arguments into an array lets the loop below name and bind them by
            ' index instead of one line per parameter.
            Dim vals() As String = {
                t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
                t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
                t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
                t81, t82, t83, t84, t85, t86, t87, t88, t89, t90,
                t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
                t101, t102, t103, t104, t105, t106, t107, t108, t109, t110,
                t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
                t121, t122, t123, t124, t125, t126, t127, t128, t129, t130,
                t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
                t141, t142, t143, t144, t145, t146, t147, t148, t149, t150,
                t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
                t161, t162, t163, t164, t165, t166, t167, t168, t169, t170,
                t171, t172, t173, t174, t175, t176, t177, t178, t179, t180,
                t181, t182, t183, t184, t185, t186, t187, t188, t189, t190,
                t191, t192, t193, t194, t195, t196, t197, t198, t199, t200,
                t201, t202, t203, t204, t205, t206, t207, t208, t209, t210,
                t211, t212, t213, t214, t215, t216, t217, t218, t219, t220,
                t221, t222, t223, t224, t225, t226, t227, t228, t229, t230,
                t231, t232, t233, t234, t235, t236, t237, t238, t239, t240,
                t241, t242, t243, t244, t245, t246, t247, t248, t249, t250,
                t251, t252, t253, t254, t255, t256, t257, t258, t259, t260,
                t261, t262, t263, t264, t265, t266, t267, t268, t269, t270,
                t271, t272, t273, t274, t275, t276, t277, t278, t279, t280,
                t281, t282, t283, t284, t285, t286, t287, t288, t289, t290,
                t291, t292, t293, t294, t295, t296, t297, t298, t299, t300}
            ' The table name is joined into the text directly, because SQL parameters can only
            ' carry values, not identifiers.
            Dim sql As String = "insert into " & table_name & " values ( "
            ' The loop writes each placeholder into the SQL text and binds its value under the
            ' same name, so placeholder k+1 always gets vals(k). For example, t1 becomes @p1 and
            ' t300 becomes @p300.
            For k As Integer = 0 To vals.Length - 1
                ' A comma goes before every placeholder except the first. Tracing it, k = 0 adds
                ' "@p1" and k = 1 adds ",@p2", which gives "( @p1,@p2".
                If k > 0 Then sql &= ","
                sql &= "@p" & (k + 1)
                ' A Nothing argument is sent as an empty string rather than as DBNull, so such
                ' columns receive '' instead of NULL. AddWithValue infers the parameter type from
                ' the String, so every value arrives as Unicode text and the server converts it to
                ' each column's type.
                oCmd1.Parameters.AddWithValue("@p" & (k + 1), If(vals(k), ""))
            Next
            ' The closing parenthesis is added once, after all 300 placeholders, which completes
            ' "insert into name values ( @p1,...,@p300)".
            oCmd1.CommandText = sql & ")"
            ' No row count is checked. Success is assumed unless the server raises an error.
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown and not rethrown, so a caller such as insert_basics_n cannot tell
            ' that this row was not written and moves on.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2498")
        Finally
            ' The connection is closed whether or not the insert worked, which releases it back to
            ' the pool before the next call opens another one. Closing a connection whose Open
            ' failed does not throw.
            oCmd.Connection.Close()
        End Try
    End Sub

End Module
