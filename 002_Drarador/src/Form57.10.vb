' Inserts one row of text values into a named SQL Server table, through four routines that differ
' in how many values they take (35, 55, 440 or 452) and in the code shown in a failure warning's
' title. Each routine packs its arguments into an array, builds an INSERT with the numbered
' placeholders @p1..@pN, binds each value to the placeholder at the same position, and runs the
' command. All four replace the form's oCmd and create a new connection from CSUD. The 440- and
' 452-value routines run on the connection and transaction of sqlTrans when it is set, and pass
' failures on in that case. The 35- and 55-value routines ignore sqlTrans entirely. Outside a
' transaction, every failure ends in a warning box and the routine returns normally.
Imports System.Data.SqlClient

Partial Public Class Form57
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves one row of 452 text values into table_name with a single INSERT that names no columns.
    ''' Because of that, the target table must have exactly 452 columns, and t1..t452 are matched to
    ''' them in the table's own column order. A table with more or fewer columns, including one that
    ''' gains a column later, makes the insert fail. Outside sqlTrans, failures are reported only
    ''' through a warning box, and the method returns normally whether or not the row was written.
    ''' </summary>
    Public Sub insert_record7_ug(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String, ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String, ByVal t215 As String, ByVal t216 As String, ByVal t217 As String, ByVal t218 As String, ByVal t219 As String, ByVal t220 As String, ByVal t221 As String, ByVal t222 As String, ByVal t223 As String, ByVal t224 As String, ByVal t225 As String, ByVal t226 As String, ByVal t227 As String, ByVal t228 As String, ByVal t229 As String, ByVal t230 As String, ByVal t231 As String, ByVal t232 As String, ByVal t233 As String, ByVal t234 As String, ByVal t235 As String, ByVal t236 As String, ByVal t237 As String, ByVal t238 As String, ByVal t239 As String, ByVal t240 As String, ByVal t241 As String, ByVal t242 As String, ByVal t243 As String, ByVal t244 As String, ByVal t245 As String, ByVal t246 As String, ByVal t247 As String, ByVal t248 As String, ByVal t249 As String, ByVal t250 As String, ByVal t251 As String, ByVal t252 As String, ByVal t253 As String, ByVal t254 As String, ByVal t255 As String, ByVal t256 As String, ByVal t257 As String, ByVal t258 As String, ByVal t259 As String, ByVal t260 As String, ByVal t261 As String, ByVal t262 As String, ByVal t263 As String, ByVal t264 As String, ByVal t265 As String, ByVal t266 As String, ByVal t267 As String, ByVal t268 As String, ByVal t269 As String, ByVal t270 As String, ByVal t271 As String, ByVal t272 As String, ByVal t273 As String, ByVal t274 As String, ByVal t275 As String, ByVal t276 As String, ByVal t277 As String, ByVal t278 As String, ByVal t279 As String, ByVal t280 As String, ByVal t281 As String, ByVal t282 As String, ByVal t283 As String, ByVal t284 As String, ByVal t285 As String, ByVal t286 As String, ByVal t287 As String, ByVal t288 As String, ByVal t289 As String, ByVal t290 As String, ByVal t291 As String, ByVal t292 As String, ByVal t293 As String, ByVal t294 As String, ByVal t295 As String, ByVal t296 As String, ByVal t297 As String, ByVal t298 As String, ByVal t299 As String, ByVal t300 As String, ByVal t301 As String, ByVal t302 As String, ByVal t303 As String, ByVal t304 As String, ByVal t305 As String, ByVal t306 As String, ByVal t307 As String, ByVal t308 As String, ByVal t309 As String, ByVal t310 As String, ByVal t311 As String, ByVal t312 As String, ByVal t313 As String, ByVal t314 As String, ByVal t315 As String, ByVal t316 As String, ByVal t317 As String, ByVal t318 As String, ByVal t319 As String, ByVal t320 As String, ByVal t321 As String, ByVal t322 As String, ByVal t323 As String, ByVal t324 As String, ByVal t325 As String, ByVal t326 As String, ByVal t327 As String, ByVal t328 As String, ByVal t329 As String, ByVal t330 As String, ByVal t331 As String, ByVal t332 As String, ByVal t333 As String, ByVal t334 As String, ByVal t335 As String, ByVal t336 As String, ByVal t337 As String, ByVal t338 As String, ByVal t339 As String, ByVal t340 As String, ByVal t341 As String, ByVal t342 As String, ByVal t343 As String, ByVal t344 As String, ByVal t345 As String, ByVal t346 As String, ByVal t347 As String, ByVal t348 As String, ByVal t349 As String, ByVal t350 As String, ByVal t351 As String, ByVal t352 As String, ByVal t353 As String, ByVal t354 As String, ByVal t355 As String, ByVal t356 As String, ByVal t357 As String, ByVal t358 As String, ByVal t359 As String, ByVal t360 As String, ByVal t361 As String, ByVal t362 As String, ByVal t363 As String, ByVal t364 As String, ByVal t365 As String, ByVal t366 As String, ByVal t367 As String, ByVal t368 As String, ByVal t369 As String, ByVal t370 As String, ByVal t371 As String, ByVal t372 As String, ByVal t373 As String, ByVal t374 As String, ByVal t375 As String, ByVal t376 As String, ByVal t377 As String, ByVal t378 As String, ByVal t379 As String, ByVal t380 As String, ByVal t381 As String, ByVal t382 As String, ByVal t383 As String, ByVal t384 As String, ByVal t385 As String, ByVal t386 As String, ByVal t387 As String, ByVal t388 As String, ByVal t389 As String, ByVal t390 As String, ByVal t391 As String, ByVal t392 As String, ByVal t393 As String, ByVal t394 As String, ByVal t395 As String, ByVal t396 As String, ByVal t397 As String, ByVal t398 As String, ByVal t399 As String, ByVal t400 As String, ByVal t401 As String, ByVal t402 As String, ByVal t403 As String, ByVal t404 As String, ByVal t405 As String, ByVal t406 As String, ByVal t407 As String, ByVal t408 As String, ByVal t409 As String, ByVal t410 As String, ByVal t411 As String, ByVal t412 As String, ByVal t413 As String, ByVal t414 As String, ByVal t415 As String, ByVal t416 As String, ByVal t417 As String, ByVal t418 As String, ByVal t419 As String, ByVal t420 As String, ByVal t421 As String, ByVal t422 As String, ByVal t423 As String, ByVal t424 As String, ByVal t425 As String, ByVal t426 As String, ByVal t427 As String, ByVal t428 As String, ByVal t429 As String, ByVal t430 As String, ByVal t431 As String, ByVal t432 As String, ByVal t433 As String, ByVal t434 As String, ByVal t435 As String, ByVal t436 As String, ByVal t437 As String, ByVal t438 As String, ByVal t439 As String, ByVal t440 As String, ByVal t441 As String, ByVal t442 As String, ByVal t443 As String, ByVal t444 As String, ByVal t445 As String, ByVal t446 As String, ByVal t447 As String, ByVal t448 As String, ByVal t449 As String, ByVal t450 As String, ByVal t451 As String, ByVal t452 As String)

        ' A new command object replaces whatever the form's oCmd held before, so after this call
        ' oCmd refers to this call's connection. Here it serves only to hold that connection; the
        ' SQL itself runs through oCmd1.
        oCmd = New SqlCommand
        ' The connection is created from CSUD but not opened here; only the branch without
        ' sqlTrans opens it. This line comes before the Try, so a malformed CSUD makes the
        ' constructor throw straight to the caller, with no warning box, in either mode.
        oCmd.Connection = New SqlConnection(CSUD)

        ' Puts t1..t452 into one array in argument order, so index i holds t(i+1); the placeholder
        ' numbering depends on that. Swapping two arguments here swaps the columns their values
        ' land in.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140, t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160, t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180, t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200, t201, t202, t203, t204, t205, t206, t207, t208, t209, t210, t211, t212, t213, t214, t215, t216, t217, t218, t219, t220, t221, t222, t223, t224, t225, t226, t227, t228, t229, t230, t231, t232, t233, t234, t235, t236, t237, t238, t239, t240, t241, t242, t243, t244, t245, t246, t247, t248, t249, t250, t251, t252, t253, t254, t255, t256, t257, t258, t259, t260, t261, t262, t263, t264, t265, t266, t267, t268, t269, t270, t271, t272, t273, t274, t275, t276, t277, t278, t279, t280, t281, t282, t283, t284, t285, t286, t287, t288, t289, t290, t291, t292, t293, t294, t295, t296, t297, t298, t299, t300, t301, t302, t303, t304, t305, t306, t307, t308, t309, t310, t311, t312, t313, t314, t315, t316, t317, t318, t319, t320, t321, t322, t323, t324, t325, t326, t327, t328, t329, t330, t331, t332, t333, t334, t335, t336, t337, t338, t339, t340, t341, t342, t343, t344, t345, t346, t347, t348, t349, t350, t351, t352, t353, t354, t355, t356, t357, t358, t359, t360, t361, t362, t363, t364, t365, t366, t367, t368, t369, t370, t371, t372, t373, t374, t375, t376, t377, t378, t379, t380, t381, t382, t383, t384, t385, t386, t387, t388, t389, t390, t391, t392, t393, t394, t395, t396, t397, t398, t399, t400, t401, t402, t403, t404, t405, t406, t407, t408, t409, t410, t411, t412, t413, t414, t415, t416, t417, t418, t419, t420, t421, t422, t423, t424, t425, t426, t427, t428, t429, t430, t431, t432, t433, t434, t435, t436, t437, t438, t439, t440, t441, t442, t443, t444, t445, t446, t447, t448, t449, t450, t451, t452}
        ' Builds the statement text: Enumerable.Range(1, 452) yields 1..452, each n becomes "@p" &
        ' n, and String.Join puts commas between them. For a three-value array the result would be
        ' "insert into T values ( @p1,@p2,@p3)". Only the values are parameters; table_name is
        ' pasted into the text as given and must already be a valid table name.
        Dim mytable As String = "insert into " + table_name + " values ( " + String.Join(",", Enumerable.Range(1, values.Length).Select(Function(n) "@p" & n)) + ")"


        ' oCmd1 starts on the fresh, unopened connection held by oCmd; the sqlTrans branch moves
        ' it to the transaction's connection before it runs.
        Dim oCmd1 As New SqlCommand(mytable, oCmd.Connection)
        ' Binds values(i) to @p(i+1), which matches the 1-based placeholder numbers: i = 0 binds
        ' t1 to @p1, and i = 451 binds t452 to @p452. The loop adds one parameter for each value,
        ' so every placeholder gets exactly one parameter.
        For i As Integer = 0 To values.Length - 1
            ' A Nothing argument becomes an empty string, so the column receives '' rather than
            ' NULL, and no caller can write NULL through this routine. AddWithValue gives each
            ' parameter a string type, so the server converts each value to its column's type.
            ' Text that does not convert, for example "abc" going into a numeric column, fails the
            ' whole insert.
            oCmd1.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next

        ' The Try covers only the transaction switch, the open and the execute. The Finally below
        ' runs in both modes, including after the Catch rethrows.
        Try

            ' With sqlTrans set, the row is written inside that transaction, so only its commit
            ' makes the row permanent, and a rollback removes it.
            If sqlTrans IsNot Nothing Then
                ' A transaction covers only commands on its own connection, so the command moves
                ' off the fresh connection onto sqlTrans.Connection, which this routine never
                ' opens. Once sqlTrans has been committed or rolled back, its Connection is
                ' Nothing, so the execute fails and the exception goes to the caller.
                oCmd1.Connection = sqlTrans.Connection
                ' ADO.NET requires the Transaction property on a command whose connection has a
                ' pending local transaction. Without this line, ExecuteNonQuery would throw
                ' instead of joining sqlTrans.
                oCmd1.Transaction = sqlTrans
            Else
                ' Without sqlTrans, the insert runs on a connection of its own, and nothing done
                ' later through sqlTrans can undo it.
                oCmd.Connection.Open()
            End If
            ' The count of affected rows is discarded; success means only that no exception was
            ' raised.
            oCmd1.ExecuteNonQuery()


        Catch ex As Exception
            ' Style 48 shows the exclamation icon, and adding 0 keeps a lone OK button. Each of
            ' these routines puts its own code in the title, so the code in the warning shows
            ' which routine failed. Outside sqlTrans the exception stops here and the caller never
            ' sees it; inside, it is passed on without the warning.
            If sqlTrans IsNot Nothing Then Throw
            MsgBox(ex.Message, 48 + 0, "DorroRio - A3053")
        Finally
            ' This closes oCmd.Connection, the connection created at the top of this method, and
            ' not oCmd1.Connection. In the sqlTrans branch that connection was never opened, so
            ' the Close has no effect and the transaction's connection stays open for the caller's
            ' further work. Without sqlTrans, it releases the connection opened above.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a row of 55 text values by the same steps as the 452-value routine, but without a
    ''' transaction branch: it ignores sqlTrans and always opens its own connection. The statement
    ''' names no columns, so the table must have exactly 55 columns in the order t1..t55. Any
    ''' failure, even one while a caller holds sqlTrans, ends in a warning box, and the method
    ''' returns normally.
    ''' </summary>
    Public Sub insert_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String)

        ' Replaces the form's oCmd, as every routine here does, so oCmd holds the command of
        ' whichever routine ran last.
        oCmd = New SqlCommand
        ' The connection is opened only inside the Try below. Before that point, a malformed CSUD
        ' throws from this line to the caller without any warning.
        oCmd.Connection = New SqlConnection(CSUD)

        ' Holds t1..t55 in argument order; position i is later bound to @p(i+1).
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55}
        ' Produces "insert into " + table_name + " values ( @p1,...,@p55)". table_name becomes
        ' part of the text, while the 55 values travel as parameters.
        Dim mytable As String = "insert into " + table_name + " values ( " + String.Join(",", Enumerable.Range(1, values.Length).Select(Function(n) "@p" & n)) + ")"


        Dim oCmd1 As New SqlCommand(mytable, oCmd.Connection)
        ' Uses the same 1-based binding as the other routines: i = 54 binds t55 to @p55.
        For i As Integer = 0 To values.Length - 1
            ' Nothing becomes "", so no column in this row can be set to NULL here.
            oCmd1.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next

        Try

            ' Opens a new connection even when the caller holds sqlTrans, so this insert is not
            ' part of that transaction, and rolling it back would not remove the row.
            oCmd.Connection.Open()
            ' The affected-row count is ignored; any error from the open or the execute goes to
            ' the Catch.
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' Every failure ends here, so the caller cannot tell from the return whether the row
            ' was written. The title code identifies this routine.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A5544")
        Finally
            ' Close on a connection that never opened has no effect, so this line causes no second
            ' error when Open itself failed.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a row of 35 text values with the same steps and failure handling as the 55-value
    ''' routine: a new connection on every call, sqlTrans ignored, and errors shown in a warning and
    ''' never passed to the caller. The target table needs exactly 35 columns whose order matches
    ''' t1..t35.
    ''' </summary>
    Public Sub insert_record7(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String)

        oCmd = New SqlCommand
        ' The connection is created fresh for each call and closed in the Finally; oCmd still
        ' points at it afterwards.
        oCmd.Connection = New SqlConnection(CSUD)

        ' Argument order is column order: t1 goes to the table's first column and t35 to its 35th.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35}
        ' With 35 values, the placeholder list runs @p1,@p2,...,@p35. A table with 34 or 36
        ' columns makes the server reject the statement, and that shows up only as the warning
        ' below.
        Dim mytable As String = "insert into " + table_name + " values ( " + String.Join(",", Enumerable.Range(1, values.Length).Select(Function(n) "@p" & n)) + ")"


        ' Built on the connection created above; unlike the transaction-aware routines, this one
        ' never switches to another connection.
        Dim oCmd1 As New SqlCommand(mytable, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            ' Null arguments are stored as empty strings.
            oCmd1.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next

        Try

            ' Always opens a new connection from CSUD, so the insert stands apart from any
            ' transaction held in sqlTrans.
            oCmd.Connection.Open()
            ' The return value is not used.
            oCmd1.ExecuteNonQuery()

        Catch ex As Exception
            ' The failure is shown with this routine's own title code and then goes no further.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A1585")
        Finally
            ' Releases the connection whether or not the insert succeeded.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a row of 440 text values with the same transaction handling as the 452-value
    ''' routine. With sqlTrans set, it runs on the transaction's connection and rethrows failures;
    ''' otherwise it opens its own connection and turns failures into a warning. The table needs
    ''' exactly 440 columns in the order t1..t440.
    ''' </summary>
    Public Sub insert_record7_b(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String, ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String, ByVal t215 As String, ByVal t216 As String, ByVal t217 As String, ByVal t218 As String, ByVal t219 As String, ByVal t220 As String, ByVal t221 As String, ByVal t222 As String, ByVal t223 As String, ByVal t224 As String, ByVal t225 As String, ByVal t226 As String, ByVal t227 As String, ByVal t228 As String, ByVal t229 As String, ByVal t230 As String, ByVal t231 As String, ByVal t232 As String, ByVal t233 As String, ByVal t234 As String, ByVal t235 As String, ByVal t236 As String, ByVal t237 As String, ByVal t238 As String, ByVal t239 As String, ByVal t240 As String, ByVal t241 As String, ByVal t242 As String, ByVal t243 As String, ByVal t244 As String, ByVal t245 As String, ByVal t246 As String, ByVal t247 As String, ByVal t248 As String, ByVal t249 As String, ByVal t250 As String, ByVal t251 As String, ByVal t252 As String, ByVal t253 As String, ByVal t254 As String, ByVal t255 As String, ByVal t256 As String, ByVal t257 As String, ByVal t258 As String, ByVal t259 As String, ByVal t260 As String, ByVal t261 As String, ByVal t262 As String, ByVal t263 As String, ByVal t264 As String, ByVal t265 As String, ByVal t266 As String, ByVal t267 As String, ByVal t268 As String, ByVal t269 As String, ByVal t270 As String, ByVal t271 As String, ByVal t272 As String, ByVal t273 As String, ByVal t274 As String, ByVal t275 As String, ByVal t276 As String, ByVal t277 As String, ByVal t278 As String, ByVal t279 As String, ByVal t280 As String, ByVal t281 As String, ByVal t282 As String, ByVal t283 As String, ByVal t284 As String, ByVal t285 As String, ByVal t286 As String, ByVal t287 As String, ByVal t288 As String, ByVal t289 As String, ByVal t290 As String, ByVal t291 As String, ByVal t292 As String, ByVal t293 As String, ByVal t294 As String, ByVal t295 As String, ByVal t296 As String, ByVal t297 As String, ByVal t298 As String, ByVal t299 As String, ByVal t300 As String, ByVal t301 As String, ByVal t302 As String, ByVal t303 As String, ByVal t304 As String, ByVal t305 As String, ByVal t306 As String, ByVal t307 As String, ByVal t308 As String, ByVal t309 As String, ByVal t310 As String, ByVal t311 As String, ByVal t312 As String, ByVal t313 As String, ByVal t314 As String, ByVal t315 As String, ByVal t316 As String, ByVal t317 As String, ByVal t318 As String, ByVal t319 As String, ByVal t320 As String, ByVal t321 As String, ByVal t322 As String, ByVal t323 As String, ByVal t324 As String, ByVal t325 As String, ByVal t326 As String, ByVal t327 As String, ByVal t328 As String, ByVal t329 As String, ByVal t330 As String, ByVal t331 As String, ByVal t332 As String, ByVal t333 As String, ByVal t334 As String, ByVal t335 As String, ByVal t336 As String, ByVal t337 As String, ByVal t338 As String, ByVal t339 As String, ByVal t340 As String, ByVal t341 As String, ByVal t342 As String, ByVal t343 As String, ByVal t344 As String, ByVal t345 As String, ByVal t346 As String, ByVal t347 As String, ByVal t348 As String, ByVal t349 As String, ByVal t350 As String, ByVal t351 As String, ByVal t352 As String, ByVal t353 As String, ByVal t354 As String, ByVal t355 As String, ByVal t356 As String, ByVal t357 As String, ByVal t358 As String, ByVal t359 As String, ByVal t360 As String, ByVal t361 As String, ByVal t362 As String, ByVal t363 As String, ByVal t364 As String, ByVal t365 As String, ByVal t366 As String, ByVal t367 As String, ByVal t368 As String, ByVal t369 As String, ByVal t370 As String, ByVal t371 As String, ByVal t372 As String, ByVal t373 As String, ByVal t374 As String, ByVal t375 As String, ByVal t376 As String, ByVal t377 As String, ByVal t378 As String, ByVal t379 As String, ByVal t380 As String, ByVal t381 As String, ByVal t382 As String, ByVal t383 As String, ByVal t384 As String, ByVal t385 As String, ByVal t386 As String, ByVal t387 As String, ByVal t388 As String, ByVal t389 As String, ByVal t390 As String, ByVal t391 As String, ByVal t392 As String, ByVal t393 As String, ByVal t394 As String, ByVal t395 As String, ByVal t396 As String, ByVal t397 As String, ByVal t398 As String, ByVal t399 As String, ByVal t400 As String, ByVal t401 As String, ByVal t402 As String, ByVal t403 As String, ByVal t404 As String, ByVal t405 As String, ByVal t406 As String, ByVal t407 As String, ByVal t408 As String, ByVal t409 As String, ByVal t410 As String, ByVal t411 As String, ByVal t412 As String, ByVal t413 As String, ByVal t414 As String, ByVal t415 As String, ByVal t416 As String, ByVal t417 As String, ByVal t418 As String, ByVal t419 As String, ByVal t420 As String, ByVal t421 As String, ByVal t422 As String, ByVal t423 As String, ByVal t424 As String, ByVal t425 As String, ByVal t426 As String, ByVal t427 As String, ByVal t428 As String, ByVal t429 As String, ByVal t430 As String, ByVal t431 As String, ByVal t432 As String, ByVal t433 As String, ByVal t434 As String, ByVal t435 As String, ByVal t436 As String, ByVal t437 As String, ByVal t438 As String, ByVal t439 As String, ByVal t440 As String)

        oCmd = New SqlCommand
        ' Created even when sqlTrans is set. In that case it is never opened and serves only as
        ' the connection the Finally closes.
        oCmd.Connection = New SqlConnection(CSUD)

        ' Index i holds t(i+1); the placeholders below are numbered to match.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140, t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160, t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180, t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200, t201, t202, t203, t204, t205, t206, t207, t208, t209, t210, t211, t212, t213, t214, t215, t216, t217, t218, t219, t220, t221, t222, t223, t224, t225, t226, t227, t228, t229, t230, t231, t232, t233, t234, t235, t236, t237, t238, t239, t240, t241, t242, t243, t244, t245, t246, t247, t248, t249, t250, t251, t252, t253, t254, t255, t256, t257, t258, t259, t260, t261, t262, t263, t264, t265, t266, t267, t268, t269, t270, t271, t272, t273, t274, t275, t276, t277, t278, t279, t280, t281, t282, t283, t284, t285, t286, t287, t288, t289, t290, t291, t292, t293, t294, t295, t296, t297, t298, t299, t300, t301, t302, t303, t304, t305, t306, t307, t308, t309, t310, t311, t312, t313, t314, t315, t316, t317, t318, t319, t320, t321, t322, t323, t324, t325, t326, t327, t328, t329, t330, t331, t332, t333, t334, t335, t336, t337, t338, t339, t340, t341, t342, t343, t344, t345, t346, t347, t348, t349, t350, t351, t352, t353, t354, t355, t356, t357, t358, t359, t360, t361, t362, t363, t364, t365, t366, t367, t368, t369, t370, t371, t372, t373, t374, t375, t376, t377, t378, t379, t380, t381, t382, t383, t384, t385, t386, t387, t388, t389, t390, t391, t392, t393, t394, t395, t396, t397, t398, t399, t400, t401, t402, t403, t404, t405, t406, t407, t408, t409, t410, t411, t412, t413, t414, t415, t416, t417, t418, t419, t420, t421, t422, t423, t424, t425, t426, t427, t428, t429, t430, t431, t432, t433, t434, t435, t436, t437, t438, t439, t440}
        ' Places @p1 through @p440 in one VALUES list; table_name goes into the text unchanged.
        Dim mytable As String = "insert into " + table_name + " values ( " + String.Join(",", Enumerable.Range(1, values.Length).Select(Function(n) "@p" & n)) + ")"


        ' Starts on the unopened connection from oCmd and moves only in the sqlTrans branch.
        Dim oCmd1 As New SqlCommand(mytable, oCmd.Connection)
        ' i = 0 binds t1 to @p1, and i = 439 binds t440 to @p440.
        For i As Integer = 0 To values.Length - 1
            ' Nothing becomes "", never NULL.
            oCmd1.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next

        Try

            ' Chosen on each call: when sqlTrans is not Nothing, the insert joins that
            ' transaction, and only its commit makes the row permanent.
            If sqlTrans IsNot Nothing Then
                ' The command must run on the transaction's own connection. sqlTrans.Connection is
                ' Nothing once sqlTrans has been committed or rolled back; the execute below then
                ' fails, and the exception reaches the caller.
                oCmd1.Connection = sqlTrans.Connection
                ' Required for a command on a connection with a pending local transaction; without
                ' it, ExecuteNonQuery throws.
                oCmd1.Transaction = sqlTrans
            Else
                ' With no transaction, this opens the fresh connection so the insert runs on its
                ' own.
                oCmd.Connection.Open()
            End If
            ' The affected-row count is not used.
            oCmd1.ExecuteNonQuery()

        Catch ex As Exception
            ' This code in the title identifies this routine in the warning. Outside sqlTrans the
            ' caller gets no exception; inside, it gets the exception and no warning.
            If sqlTrans IsNot Nothing Then Throw
            MsgBox(ex.Message, 48 + 0, "DorroRio - A3052")
        Finally
            ' This is the connection created at the top of the method. It was never opened in the
            ' sqlTrans branch, so closing it leaves the transaction's connection open. Otherwise
            ' it closes the connection opened above, and it also runs after a rethrow.
            oCmd.Connection.Close()
        End Try
    End Sub


End Class
