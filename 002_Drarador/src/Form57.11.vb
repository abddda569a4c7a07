' Inserts one row into a table named by the caller. Each method builds a positional INSERT with
' placeholders @p1 onward, one per string value passed, hands the command and values to
' add_parameters, and executes it on a SQL Server connection built from CSUD. The 386-value and
' 426-value methods also check the form's sqlTrans field: when a transaction is pending they run
' inside it and rethrow errors, otherwise they open their own connection and report errors in a
' message box. The 20-value method always uses its own connection. Each method overwrites the
' shared oCmd field with a fresh command whose connection is closed in Finally.
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar

Partial Public Class Form57
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts a row of exactly 386 values. The statement names no columns, so the values go into
    ''' the table's columns in table order, and the table must accept 386 values in that order or
    ''' SQL Server rejects the statement. Every value arrives as a String. Nothing is returned, and
    ''' outside a transaction a failure only shows a message box, so callers cannot tell that the
    ''' row was not written.
    ''' </summary>
    Public Sub insert_record36(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, _
        ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, _
        ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, _
        ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, _
        ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, _
        ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, _
        ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, _
        ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, _
        ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, _
        ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, _
        ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, _
        ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, _
        ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, _
        ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, _
        ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, _
        ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, _
        ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, _
        ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, _
        ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, _
        ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, _
        ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, _
        ByVal t210 As String, ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String, ByVal t215 As String, ByVal t216 As String, ByVal t217 As String, ByVal t218 As String, ByVal t219 As String, _
        ByVal t220 As String, ByVal t221 As String, ByVal t222 As String, ByVal t223 As String, ByVal t224 As String, ByVal t225 As String, ByVal t226 As String, ByVal t227 As String, ByVal t228 As String, ByVal t229 As String, _
        ByVal t230 As String, ByVal t231 As String, ByVal t232 As String, ByVal t233 As String, ByVal t234 As String, ByVal t235 As String, ByVal t236 As String, ByVal t237 As String, ByVal t238 As String, ByVal t239 As String, _
        ByVal t240 As String, ByVal t241 As String, ByVal t242 As String, ByVal t243 As String, ByVal t244 As String, ByVal t245 As String, ByVal t246 As String, ByVal t247 As String, ByVal t248 As String, ByVal t249 As String, _
        ByVal t250 As String, ByVal t251 As String, ByVal t252 As String, ByVal t253 As String, ByVal t254 As String, ByVal t255 As String, ByVal t256 As String, ByVal t257 As String, ByVal t258 As String, ByVal t259 As String, _
        ByVal t260 As String, ByVal t261 As String, ByVal t262 As String, ByVal t263 As String, ByVal t264 As String, ByVal t265 As String, ByVal t266 As String, ByVal t267 As String, ByVal t268 As String, ByVal t269 As String, _
        ByVal t270 As String, ByVal t271 As String, ByVal t272 As String, ByVal t273 As String, ByVal t274 As String, ByVal t275 As String, ByVal t276 As String, ByVal t277 As String, ByVal t278 As String, ByVal t279 As String, _
        ByVal t280 As String, ByVal t281 As String, ByVal t282 As String, ByVal t283 As String, ByVal t284 As String, ByVal t285 As String, ByVal t286 As String, ByVal t287 As String, ByVal t288 As String, ByVal t289 As String, _
        ByVal t290 As String, ByVal t291 As String, ByVal t292 As String, ByVal t293 As String, ByVal t294 As String, ByVal t295 As String, ByVal t296 As String, ByVal t297 As String, ByVal t298 As String, ByVal t299 As String, _
        ByVal t300 As String, ByVal t301 As String, ByVal t302 As String, ByVal t303 As String, ByVal t304 As String, ByVal t305 As String, ByVal t306 As String, ByVal t307 As String, ByVal t308 As String, ByVal t309 As String, _
        ByVal t310 As String, ByVal t311 As String, ByVal t312 As String, ByVal t313 As String, ByVal t314 As String, ByVal t315 As String, ByVal t316 As String, ByVal t317 As String, ByVal t318 As String, ByVal t319 As String, _
        ByVal t320 As String, ByVal t321 As String, ByVal t322 As String, ByVal t323 As String, ByVal t324 As String, ByVal t325 As String, ByVal t326 As String, ByVal t327 As String, ByVal t328 As String, ByVal t329 As String, _
        ByVal t330 As String, ByVal t331 As String, ByVal t332 As String, ByVal t333 As String, ByVal t334 As String, ByVal t335 As String, ByVal t336 As String, ByVal t337 As String, ByVal t338 As String, ByVal t339 As String, _
        ByVal t340 As String, ByVal t341 As String, ByVal t342 As String, ByVal t343 As String, ByVal t344 As String, ByVal t345 As String, ByVal t346 As String, ByVal t347 As String, ByVal t348 As String, ByVal t349 As String, _
        ByVal t350 As String, ByVal t351 As String, ByVal t352 As String, ByVal t353 As String, ByVal t354 As String, ByVal t355 As String, ByVal t356 As String, ByVal t357 As String, ByVal t358 As String, ByVal t359 As String, _
        ByVal t360 As String, ByVal t361 As String, ByVal t362 As String, ByVal t363 As String, ByVal t364 As String, ByVal t365 As String, ByVal t366 As String, ByVal t367 As String, ByVal t368 As String, ByVal t369 As String, _
        ByVal t370 As String, ByVal t371 As String, ByVal t372 As String, ByVal t373 As String, ByVal t374 As String, ByVal t375 As String, ByVal t376 As String, ByVal t377 As String, ByVal t378 As String, ByVal t379 As String, _
        ByVal t380 As String, ByVal t381 As String, ByVal t382 As String, ByVal t383 As String, ByVal t384 As String, ByVal t385 As String, ByVal t386 As String)

        ' Replaces the form-level oCmd on every call, and here it only carries the new connection.
        ' Code that reads oCmd after this call finds this command and connection, not whatever
        ' oCmd held before.
        oCmd = New SqlClient.SqlCommand
        ' A new SqlConnection is built from CSUD on each call and stays closed unless the
        ' non-transaction branch opens it. With default ADO.NET pooling, the close in Finally
        ' returns the physical connection to the pool instead of tearing it down.
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim str1 As String = ""
        ' The table name is pasted into the statement text as is, so it must already be a valid,
        ' correctly quoted table name; only the values travel as parameters. With no column list,
        ' placeholder n lands in the table's nth column. For a table X the text reads insert into
        ' X values ( @p1,...,@p386), and a table with 385 columns fails with a column-count error.
        str1 = "insert into " & table_name & " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10," &
            "@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20," &
            "@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29,@p30," &
            "@p31,@p32,@p33,@p34,@p35,@p36,@p37,@p38,@p39,@p40," &
            "@p41,@p42,@p43,@p44,@p45,@p46,@p47,@p48,@p49,@p50," &
            "@p51,@p52,@p53,@p54,@p55,@p56,@p57,@p58,@p59,@p60," &
            "@p61,@p62,@p63,@p64,@p65,@p66,@p67,@p68,@p69,@p70," &
            "@p71,@p72,@p73,@p74,@p75,@p76,@p77,@p78,@p79,@p80," &
            "@p81,@p82,@p83,@p84,@p85,@p86,@p87,@p88,@p89,@p90," &
            "@p91,@p92,@p93,@p94,@p95,@p96,@p97,@p98,@p99,@p100," &
            "@p101,@p102,@p103,@p104,@p105,@p106,@p107,@p108,@p109,@p110," &
            "@p111,@p112,@p113,@p114,@p115,@p116,@p117,@p118,@p119,@p120," &
            "@p121,@p122,@p123,@p124,@p125,@p126,@p127,@p128,@p129,@p130," &
            "@p131,@p132,@p133,@p134,@p135,@p136,@p137,@p138,@p139,@p140," &
            "@p141,@p142,@p143,@p144,@p145,@p146,@p147,@p148,@p149,@p150," &
            "@p151,@p152,@p153,@p154,@p155,@p156,@p157,@p158,@p159,@p160," &
            "@p161,@p162,@p163,@p164,@p165,@p166,@p167,@p168,@p169,@p170," &
            "@p171,@p172,@p173,@p174,@p175,@p176,@p177,@p178,@p179,@p180," &
            "@p181,@p182,@p183,@p184,@p185,@p186,@p187,@p188,@p189,@p190," &
            "@p191,@p192,@p193,@p194,@p195,@p196,@p197,@p198,@p199,@p200," &
            "@p201,@p202,@p203,@p204,@p205,@p206,@p207,@p208,@p209,@p210," &
            "@p211,@p212,@p213,@p214,@p215,@p216,@p217,@p218,@p219,@p220," &
            "@p221,@p222,@p223,@p224,@p225,@p226,@p227,@p228,@p229,@p230," &
            "@p231,@p232,@p233,@p234,@p235,@p236,@p237,@p238,@p239,@p240," &
            "@p241,@p242,@p243,@p244,@p245,@p246,@p247,@p248,@p249,@p250," &
            "@p251,@p252,@p253,@p254,@p255,@p256,@p257,@p258,@p259,@p260," &
            "@p261,@p262,@p263,@p264,@p265,@p266,@p267,@p268,@p269,@p270," &
            "@p271,@p272,@p273,@p274,@p275,@p276,@p277,@p278,@p279,@p280," &
            "@p281,@p282,@p283,@p284,@p285,@p286,@p287,@p288,@p289,@p290," &
            "@p291,@p292,@p293,@p294,@p295,@p296,@p297,@p298,@p299,@p300," &
            "@p301,@p302,@p303,@p304,@p305,@p306,@p307,@p308,@p309,@p310," &
            "@p311,@p312,@p313,@p314,@p315,@p316,@p317,@p318,@p319,@p320," &
            "@p321,@p322,@p323,@p324,@p325,@p326,@p327,@p328,@p329,@p330," &
            "@p331,@p332,@p333,@p334,@p335,@p336,@p337,@p338,@p339,@p340," &
            "@p341,@p342,@p343,@p344,@p345,@p346,@p347,@p348,@p349,@p350," &
            "@p351,@p352,@p353,@p354,@p355,@p356,@p357,@p358,@p359,@p360," &
            "@p361,@p362,@p363,@p364,@p365,@p366,@p367,@p368,@p369,@p370," &
            "@p371,@p372,@p373,@p374,@p375,@p376,@p377,@p378,@p379,@p380," &
            "@p381,@p382,@p383,@p384,@p385,@p386)"


        ' This second command is the one that executes. It reuses oCmd's connection object, so
        ' opening or closing oCmd.Connection acts on the connection oCmd2 runs on in the
        ' non-transaction path.
        Dim oCmd2 As New SqlClient.SqlCommand(str1, oCmd.Connection)
        ' Values are handed over in the order t1 to t386, the same order as the placeholders.
        ' Every argument is a String, so the compiler cannot catch two swapped arguments here or
        ' in a caller, and the swapped values would land silently in each other's columns.
        add_parameters(oCmd2, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
            t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
            t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
            t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
            t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180,
            t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200,
            t201, t202, t203, t204, t205, t206, t207, t208, t209, t210, t211, t212, t213, t214, t215, t216, t217, t218, t219, t220,
            t221, t222, t223, t224, t225, t226, t227, t228, t229, t230, t231, t232, t233, t234, t235, t236, t237, t238, t239, t240,
            t241, t242, t243, t244, t245, t246, t247, t248, t249, t250, t251, t252, t253, t254, t255, t256, t257, t258, t259, t260,
            t261, t262, t263, t264, t265, t266, t267, t268, t269, t270, t271, t272, t273, t274, t275, t276, t277, t278, t279, t280,
            t281, t282, t283, t284, t285, t286, t287, t288, t289, t290, t291, t292, t293, t294, t295, t296, t297, t298, t299, t300,
            t301, t302, t303, t304, t305, t306, t307, t308, t309, t310, t311, t312, t313, t314, t315, t316, t317, t318, t319, t320,
            t321, t322, t323, t324, t325, t326, t327, t328, t329, t330, t331, t332, t333, t334, t335, t336, t337, t338, t339, t340,
            t341, t342, t343, t344, t345, t346, t347, t348, t349, t350, t351, t352, t353, t354, t355, t356, t357, t358, t359, t360,
            t361, t362, t363, t364, t365, t366, t367, t368, t369, t370, t371, t372, t373, t374, t375, t376, t377, t378, t379, t380,
            t381, t382, t383, t384, t385, t386)
        ' Everything that touches the database sits inside this Try, so the Finally below runs on
        ' either path and whether or not the insert throws.
        Try
            ' sqlTrans decides the path. When it is set, the insert joins that transaction and the
            ' freshly built connection is never opened. When it is Nothing, the insert runs on its
            ' own connection with no transaction and takes effect as soon as it executes.
            If sqlTrans IsNot Nothing Then
                ' The command has to run on the transaction's own connection, because SqlClient
                ' refuses to execute a command whose Transaction belongs to a different
                ' connection. The connection is therefore switched before Transaction is assigned.
                oCmd2.Connection = sqlTrans.Connection
                ' The command must also be enlisted explicitly. SqlClient raises an error when a
                ' command runs on a connection with a pending local transaction but has no
                ' Transaction set.
                oCmd2.Transaction = sqlTrans
            Else
                ' The connection is opened only on this path, so the close in Finally is its
                ' matching close. A bad CSUD or an unreachable server fails here and is reported
                ' by the same Catch as a failed insert.
                oCmd.Connection.Open()
            End If
            ' ExecuteNonQuery returns the affected-row count, but the count is discarded, so
            ' success shows only as the absence of an exception.
            oCmd2.ExecuteNonQuery()
        Catch myerror As Exception
            ' Inside a transaction the error is rethrown unchanged so the code that owns sqlTrans
            ' can see it and roll back. Finally still runs before the exception leaves the method.
            If sqlTrans IsNot Nothing Then Throw
            ' Outside a transaction the exception is consumed. The user sees its message under a
            ' title carrying the code A4295, which tells this method's failures apart from the
            ' other two methods, and control returns to the caller as if the insert had completed.
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4295")
        Finally
            ' Always closes the connection built from CSUD. In the transaction path that
            ' connection was never opened and closing it has no effect, while the transaction's
            ' own connection stays open for later statements.
            oCmd.Connection.Close()
        End Try

    End Sub

    Public Sub insert_record37(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, _
        ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, _
        ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, _
        ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, _
        ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, _
        ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, _
        ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, _
        ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, _
        ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, _
        ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, _
        ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, _
        ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, _
        ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, _
        ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, _
        ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, _
        ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, _
        ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, _
        ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, _
        ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, _
        ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, _
        ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, _
        ByVal t210 As String, ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String, ByVal t215 As String, ByVal t216 As String, ByVal t217 As String, ByVal t218 As String, ByVal t219 As String, _
        ByVal t220 As String, ByVal t221 As String, ByVal t222 As String, ByVal t223 As String, ByVal t224 As String, ByVal t225 As String, ByVal t226 As String, ByVal t227 As String, ByVal t228 As String, ByVal t229 As String, _
        ByVal t230 As String, ByVal t231 As String, ByVal t232 As String, ByVal t233 As String, ByVal t234 As String, ByVal t235 As String, ByVal t236 As String, ByVal t237 As String, ByVal t238 As String, ByVal t239 As String, _
        ByVal t240 As String, ByVal t241 As String, ByVal t242 As String, ByVal t243 As String, ByVal t244 As String, ByVal t245 As String, ByVal t246 As String, ByVal t247 As String, ByVal t248 As String, ByVal t249 As String, _
        ByVal t250 As String, ByVal t251 As String, ByVal t252 As String, ByVal t253 As String, ByVal t254 As String, ByVal t255 As String, ByVal t256 As String, ByVal t257 As String, ByVal t258 As String, ByVal t259 As String, _
        ByVal t260 As String, ByVal t261 As String, ByVal t262 As String, ByVal t263 As String, ByVal t264 As String, ByVal t265 As String, ByVal t266 As String, ByVal t267 As String, ByVal t268 As String, ByVal t269 As String, _
        ByVal t270 As String, ByVal t271 As String, ByVal t272 As String, ByVal t273 As String, ByVal t274 As String, ByVal t275 As String, ByVal t276 As String, ByVal t277 As String, ByVal t278 As String, ByVal t279 As String, _
        ByVal t280 As String, ByVal t281 As String, ByVal t282 As String, ByVal t283 As String, ByVal t284 As String, ByVal t285 As String, ByVal t286 As String, ByVal t287 As String, ByVal t288 As String, ByVal t289 As String, _
        ByVal t290 As String, ByVal t291 As String, ByVal t292 As String, ByVal t293 As String, ByVal t294 As String, ByVal t295 As String, ByVal t296 As String, ByVal t297 As String, ByVal t298 As String, ByVal t299 As String, _
        ByVal t300 As String, ByVal t301 As String, ByVal t302 As String, ByVal t303 As String, ByVal t304 As String, ByVal t305 As String, ByVal t306 As String, ByVal t307 As String, ByVal t308 As String, ByVal t309 As String, _
        ByVal t310 As String, ByVal t311 As String, ByVal t312 As String, ByVal t313 As String, ByVal t314 As String, ByVal t315 As String, ByVal t316 As String, ByVal t317 As String, ByVal t318 As String, ByVal t319 As String, _
        ByVal t320 As String, ByVal t321 As String, ByVal t322 As String, ByVal t323 As String, ByVal t324 As String, ByVal t325 As String, ByVal t326 As String, ByVal t327 As String, ByVal t328 As String, ByVal t329 As String, _
        ByVal t330 As String, ByVal t331 As String, ByVal t332 As String, ByVal t333 As String, ByVal t334 As String, ByVal t335 As String, ByVal t336 As String, ByVal t337 As String, ByVal t338 As String, ByVal t339 As String, _
        ByVal t340 As String, ByVal t341 As String, ByVal t342 As String, ByVal t343 As String, ByVal t344 As String, ByVal t345 As String, ByVal t346 As String, ByVal t347 As String, ByVal t348 As String, ByVal t349 As String, _
        ByVal t350 As String, ByVal t351 As String, ByVal t352 As String, ByVal t353 As String, ByVal t354 As String, ByVal t355 As String, ByVal t356 As String, ByVal t357 As String, ByVal t358 As String, ByVal t359 As String, _
        ByVal t360 As String, ByVal t361 As String, ByVal t362 As String, ByVal t363 As String, ByVal t364 As String, ByVal t365 As String, ByVal t366 As String, ByVal t367 As String, ByVal t368 As String, ByVal t369 As String, _
        ByVal t370 As String, ByVal t371 As String, ByVal t372 As String, ByVal t373 As String, ByVal t374 As String, ByVal t375 As String, ByVal t376 As String, ByVal t377 As String, ByVal t378 As String, ByVal t379 As String, _
        ByVal t380 As String, ByVal t381 As String, ByVal t382 As String, ByVal t383 As String, ByVal t384 As String, ByVal t385 As String, ByVal t386 As String, ByVal t387 As String, ByVal t388 As String, ByVal t389 As String, _
        ByVal t390 As String, ByVal t391 As String, ByVal t392 As String, ByVal t393 As String, ByVal t394 As String, ByVal t395 As String, ByVal t396 As String, ByVal t397 As String, ByVal t398 As String, ByVal t399 As String, _
        ByVal t400 As String, ByVal t401 As String, ByVal t402 As String, ByVal t403 As String, ByVal t404 As String, ByVal t405 As String, ByVal t406 As String, ByVal t407 As String, ByVal t408 As String, ByVal t409 As String, _
        ByVal t410 As String, ByVal t411 As String, ByVal t412 As String, ByVal t413 As String, ByVal t414 As String, ByVal t415 As String, ByVal t416 As String, ByVal t417 As String, ByVal t418 As String, ByVal t419 As String, _
        ByVal t420 As String, ByVal t421 As String, ByVal t422 As String, ByVal t423 As String, ByVal t424 As String, ByVal t425 As String, ByVal t426 As String)

        ' Overwrites the shared oCmd again, so calling this method replaces the command left by
        ' any earlier insert on the form.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim str1 As String = ""
        ' As in the 386-value method, the table name is concatenated as text and the placeholders
        ' are positional. A table whose column count is not 426 makes SQL Server reject the
        ' statement before any row is written.
        str1 = "insert into " & table_name & " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10," &
            "@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20," &
            "@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29,@p30," &
            "@p31,@p32,@p33,@p34,@p35,@p36,@p37,@p38,@p39,@p40," &
            "@p41,@p42,@p43,@p44,@p45,@p46,@p47,@p48,@p49,@p50," &
            "@p51,@p52,@p53,@p54,@p55,@p56,@p57,@p58,@p59,@p60," &
            "@p61,@p62,@p63,@p64,@p65,@p66,@p67,@p68,@p69,@p70," &
            "@p71,@p72,@p73,@p74,@p75,@p76,@p77,@p78,@p79,@p80," &
            "@p81,@p82,@p83,@p84,@p85,@p86,@p87,@p88,@p89,@p90," &
            "@p91,@p92,@p93,@p94,@p95,@p96,@p97,@p98,@p99,@p100," &
            "@p101,@p102,@p103,@p104,@p105,@p106,@p107,@p108,@p109,@p110," &
            "@p111,@p112,@p113,@p114,@p115,@p116,@p117,@p118,@p119,@p120," &
            "@p121,@p122,@p123,@p124,@p125,@p126,@p127,@p128,@p129,@p130," &
            "@p131,@p132,@p133,@p134,@p135,@p136,@p137,@p138,@p139,@p140," &
            "@p141,@p142,@p143,@p144,@p145,@p146,@p147,@p148,@p149,@p150," &
            "@p151,@p152,@p153,@p154,@p155,@p156,@p157,@p158,@p159,@p160," &
            "@p161,@p162,@p163,@p164,@p165,@p166,@p167,@p168,@p169,@p170," &
            "@p171,@p172,@p173,@p174,@p175,@p176,@p177,@p178,@p179,@p180," &
            "@p181,@p182,@p183,@p184,@p185,@p186,@p187,@p188,@p189,@p190," &
            "@p191,@p192,@p193,@p194,@p195,@p196,@p197,@p198,@p199,@p200," &
            "@p201,@p202,@p203,@p204,@p205,@p206,@p207,@p208,@p209,@p210," &
            "@p211,@p212,@p213,@p214,@p215,@p216,@p217,@p218,@p219,@p220," &
            "@p221,@p222,@p223,@p224,@p225,@p226,@p227,@p228,@p229,@p230," &
            "@p231,@p232,@p233,@p234,@p235,@p236,@p237,@p238,@p239,@p240," &
            "@p241,@p242,@p243,@p244,@p245,@p246,@p247,@p248,@p249,@p250," &
            "@p251,@p252,@p253,@p254,@p255,@p256,@p257,@p258,@p259,@p260," &
            "@p261,@p262,@p263,@p264,@p265,@p266,@p267,@p268,@p269,@p270," &
        "@p271,@p272,@p273,@p274,@p275,@p276,@p277,@p278,@p279,@p280," &
        "@p281,@p282,@p283,@p284,@p285,@p286,@p287,@p288,@p289,@p290," &
        "@p291,@p292,@p293,@p294,@p295,@p296,@p297,@p298,@p299,@p300," &
        "@p301,@p302,@p303,@p304,@p305,@p306,@p307,@p308,@p309,@p310," &
        "@p311,@p312,@p313,@p314,@p315,@p316,@p317,@p318,@p319,@p320," &
        "@p321,@p322,@p323,@p324,@p325,@p326,@p327,@p328,@p329,@p330," &
        "@p331,@p332,@p333,@p334,@p335,@p336,@p337,@p338,@p339,@p340," &
        "@p341,@p342,@p343,@p344,@p345,@p346,@p347,@p348,@p349,@p350," &
        "@p351,@p352,@p353,@p354,@p355,@p356,@p357,@p358,@p359,@p360," &
        "@p361,@p362,@p363,@p364,@p365,@p366,@p367,@p368,@p369,@p370," &
        "@p371,@p372,@p373,@p374,@p375,@p376,@p377,@p378,@p379,@p380," &
        "@p381,@p382,@p383,@p384,@p385,@p386,@p387,@p388,@p389,@p390," &
        "@p391,@p392,@p393,@p394,@p395,@p396,@p397,@p398,@p399,@p400," &
        "@p401,@p402,@p403,@p404,@p405,@p406,@p407,@p408,@p409,@p410," &
        "@p411,@p412,@p413,@p414,@p415,@p416,@p417,@p418,@p419,@p420," &
        "@p421,@p422,@p423,@p424,@p425,@p426)"


        ' Built on oCmd's connection so that the non-transaction path only has to open and close
        ' oCmd.Connection; the transaction path swaps the connection out below.
        Dim oCmd2 As New SqlClient.SqlCommand(str1, oCmd.Connection)
        ' t1 to t426 go to add_parameters in placeholder order, and keeping this list in step with
        ' the placeholder text is what sends value n to column n. Adding a column means extending
        ' the signature, the text and this list together.
        add_parameters(oCmd2, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
            t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
            t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
            t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
            t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180,
            t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200,
            t201, t202, t203, t204, t205, t206, t207, t208, t209, t210, t211, t212, t213, t214, t215, t216, t217, t218, t219, t220,
            t221, t222, t223, t224, t225, t226, t227, t228, t229, t230, t231, t232, t233, t234, t235, t236, t237, t238, t239, t240,
            t241, t242, t243, t244, t245, t246, t247, t248, t249, t250, t251, t252, t253, t254, t255, t256, t257, t258, t259, t260,
            t261, t262, t263, t264, t265, t266, t267, t268, t269, t270, t271, t272, t273, t274, t275, t276, t277, t278, t279, t280,
            t281, t282, t283, t284, t285, t286, t287, t288, t289, t290, t291, t292, t293, t294, t295, t296, t297, t298, t299, t300,
            t301, t302, t303, t304, t305, t306, t307, t308, t309, t310, t311, t312, t313, t314, t315, t316, t317, t318, t319, t320,
            t321, t322, t323, t324, t325, t326, t327, t328, t329, t330, t331, t332, t333, t334, t335, t336, t337, t338, t339, t340,
            t341, t342, t343, t344, t345, t346, t347, t348, t349, t350, t351, t352, t353, t354, t355, t356, t357, t358, t359, t360,
            t361, t362, t363, t364, t365, t366, t367, t368, t369, t370, t371, t372, t373, t374, t375, t376, t377, t378, t379, t380,
            t381, t382, t383, t384, t385, t386, t387, t388, t389, t390, t391, t392, t393, t394, t395, t396, t397, t398, t399, t400,
            t401, t402, t403, t404, t405, t406, t407, t408, t409, t410, t411, t412, t413, t414, t415, t416, t417, t418, t419, t420,
            t421, t422, t423, t424, t425, t426)
        Try
            ' With a pending transaction the command is moved onto sqlTrans's connection and
            ' enlisted, so a rollback by the transaction's owner also removes this row.
            If sqlTrans IsNot Nothing Then
                oCmd2.Connection = sqlTrans.Connection
                oCmd2.Transaction = sqlTrans
            Else
                ' Without a transaction this open is the only one, and a connection failure lands
                ' in the Catch below like a failed insert.
                oCmd.Connection.Open()
            End If
            ' On success one row is added. The count that ExecuteNonQuery returns is ignored.
            oCmd2.ExecuteNonQuery()
        Catch myerror As Exception
            ' Rethrowing lets the transaction's owner see the failure. Without it the row would be
            ' missing while the transaction could still be committed.
            If sqlTrans IsNot Nothing Then Throw
            ' The title code A5090 identifies failures of this 426-value insert.
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A5090")
        Finally
            ' Only the CSUD connection is closed; sqlTrans's connection is left as its owner set
            ' it.
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a row of exactly 20 values with the same positional text as the wider methods, but
    ''' never consults sqlTrans. The statement always runs on its own new connection, so while a
    ''' transaction is pending elsewhere on the form, this row is written outside it and is not
    ''' undone by that transaction's rollback.
    ''' </summary>
    Public Sub insert_record12(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, _
       ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, _
       ByVal t20 As String)
        ' oCmd is replaced here as well and only carries the connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim str1 As String = ""
        ' Twenty placeholders on one line. Value n goes to column n, so the table must accept
        ' exactly 20 values in column order, and the table name is again inserted as plain text.
        str1 = "insert into " & table_name & " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20)"
        ' As in the wider methods, the executing command shares oCmd's connection.
        Dim oCmd2 As New SqlClient.SqlCommand(str1, oCmd.Connection)
        ' Values t1 to t20 are passed in the same order as the placeholders.
        add_parameters(oCmd2, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20)
        Try
            ' Opened unconditionally because this method has no transaction branch; Finally closes
            ' the connection whether the insert succeeds or fails.
            oCmd.Connection.Open()
            ' The returned row count is not checked here either.
            oCmd2.ExecuteNonQuery()
        Catch myerror As Exception
            ' Every failure here, including a failed Open, ends in this message box titled with
            ' A2518. The error is not rethrown, so callers continue as though the row was
            ' inserted.
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2518")
        Finally
            ' Matches the Open above. If Open itself threw, closing the unopened connection has no
            ' effect.
            oCmd.Connection.Close()
        End Try

    End Sub
End Class
