' Writes string values into a database table through two update routines that share the form-level
' field oCmd and the connection string CSUD. update_record9 builds a one-column UPDATE whose table
' and column names come from its arguments. update_record sends one fixed UPDATE that sets a long,
' fixed list of columns for the row whose serial matches. Each call creates a new connection,
' opens it, runs the statement and closes it in a Finally block, so no connection stays open
' between calls. Errors do not reach the caller; they end in a message box whose caption code
' differs per routine.
Imports System.Data.SqlClient

Partial Public Class Form212
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets one column to one value in the rows of table_name where another column equals a given
    ''' value: t1 and t3 are column names, t2 and t4 are values. Nothing is returned and the
    ''' rows-affected count is discarded, so a WHERE that matches no row finishes without any sign.
    ''' </summary>
    Sub update_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, t3 As String, t4 As String)
        ' oCmd is replaced on every call and here only carries the connection that cmd9 uses;
        ' after the call it still refers to that connection, now closed.
        oCmd = New SqlClient.SqlCommand
        ' A malformed connection string in CSUD raises its exception here, before the Try, so that
        ' error reaches the caller instead of the message box.
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)


        Try

            ' Opening inside the Try means an unreachable server or a rejected login lands in the
            ' Catch below rather than escaping to the caller.
            oCmd.Connection.Open()
            ' Names are concatenated into the text because SQL parameters can hold only values,
            ' not identifiers; the two values stay parameters. For table_name "T", t1 "uname" and
            ' t3 "serial" the text becomes "update T set uname = @v2 where serial = @v4".
            Dim query9 As String = "update " & table_name & " set " & t1 & " = @v2" & " where " & t3 & " = @v4"
            Dim cmd9 As New SqlCommand(query9, oCmd.Connection)
            ' If(t2, "") turns a Nothing argument into an empty string, so the column receives ""
            ' rather than NULL; AddWithValue infers a string parameter type from it.
            cmd9.Parameters.AddWithValue("@v2", If(t2, ""))
            ' The same Nothing-to-empty rule applies to the key, so a Nothing key matches rows
            ' whose key column equals "" and never rows where that column is NULL.
            cmd9.Parameters.AddWithValue("@v4", If(t4, ""))
            ' Every matching row is updated, not just the first; when the t3 column is not unique,
            ' one call can change many rows.
            cmd9.ExecuteNonQuery()


        Catch ex As Exception
            ' The exception is reported and swallowed, so callers carry on as if the update had
            ' succeeded; the caption code A5707 tells this routine's errors apart from
            ' update_record's.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5707")
        Finally
            ' Runs after success and failure alike; Close on a SqlConnection that never opened
            ' raises no error, so a failed Open still reaches this line cleanly.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites one row of table_name, found by serial = t500, with the values t1 through t352 in
    ''' a fixed column order. Callers must pass arguments by position in that order, because the
    ''' column mapping exists only in the query text below.
    ''' </summary>
    Sub update_record(ByVal table_name As String,
                      ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
                      ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                      ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
                      ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String,
                      ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String,
                      ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String,
                      ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String,
                      ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String,
                      ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String,
                      ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String,
                      ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String,
                      ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String,
                      ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String,
                      ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String,
                      ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String,
                     ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String,
                      ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String,
                      ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String,
                      ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String,
                      ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String,
                      ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String,
                      ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String, ByVal t215 As String, ByVal t216 As String, ByVal t217 As String, ByVal t218 As String, ByVal t219 As String, ByVal t220 As String,
                      ByVal t221 As String, ByVal t222 As String, ByVal t223 As String, ByVal t224 As String, ByVal t225 As String, ByVal t226 As String, ByVal t227 As String, ByVal t228 As String, ByVal t229 As String, ByVal t230 As String,
                      ByVal t231 As String, ByVal t232 As String, ByVal t233 As String, ByVal t234 As String, ByVal t235 As String, ByVal t236 As String, ByVal t237 As String, ByVal t238 As String, ByVal t239 As String, ByVal t240 As String,
                      ByVal t241 As String, ByVal t242 As String, ByVal t243 As String, ByVal t244 As String, ByVal t245 As String, ByVal t246 As String, ByVal t247 As String, ByVal t248 As String, ByVal t249 As String, ByVal t250 As String,
                      ByVal t251 As String, ByVal t252 As String, ByVal t253 As String, ByVal t254 As String, ByVal t255 As String, ByVal t256 As String, ByVal t257 As String, ByVal t258 As String, ByVal t259 As String, ByVal t260 As String,
                      ByVal t261 As String, ByVal t262 As String, ByVal t263 As String, ByVal t264 As String, ByVal t265 As String, ByVal t266 As String, ByVal t267 As String, ByVal t268 As String, ByVal t269 As String, ByVal t270 As String,
                      ByVal t271 As String, ByVal t272 As String, ByVal t273 As String, ByVal t274 As String, ByVal t275 As String, ByVal t276 As String, ByVal t277 As String, ByVal t278 As String, ByVal t279 As String, ByVal t280 As String,
                      ByVal t281 As String, ByVal t282 As String, ByVal t283 As String, ByVal t284 As String, ByVal t285 As String, ByVal t286 As String, ByVal t287 As String, ByVal t288 As String, ByVal t289 As String, ByVal t290 As String,
                      ByVal t291 As String, ByVal t292 As String, ByVal t293 As String, ByVal t294 As String, ByVal t295 As String, ByVal t296 As String, ByVal t297 As String, ByVal t298 As String, ByVal t299 As String, ByVal t300 As String,
                      ByVal t301 As String, ByVal t302 As String, ByVal t303 As String, ByVal t304 As String, ByVal t305 As String, ByVal t306 As String, ByVal t307 As String, ByVal t308 As String, ByVal t309 As String, ByVal t310 As String,
                      ByVal t311 As String, ByVal t312 As String, ByVal t313 As String, ByVal t314 As String, ByVal t315 As String, ByVal t316 As String, ByVal t317 As String, ByVal t318 As String, ByVal t319 As String, ByVal t320 As String,
                      ByVal t321 As String, ByVal t322 As String, ByVal t323 As String, ByVal t324 As String, ByVal t325 As String, ByVal t326 As String, ByVal t327 As String, ByVal t328 As String, ByVal t329 As String, ByVal t330 As String,
                      ByVal t331 As String, ByVal t332 As String, ByVal t333 As String, ByVal t334 As String, ByVal t335 As String, ByVal t336 As String, ByVal t337 As String, ByVal t338 As String, ByVal t339 As String, ByVal t340 As String,
                      ByVal t341 As String, ByVal t342 As String, ByVal t343 As String, ByVal t344 As String, ByVal t345 As String, ByVal t346 As String, ByVal t347 As String, ByVal t348 As String, ByVal t349 As String, ByVal t350 As String,
                       ByVal t351 As String, ByVal t352 As String, ByVal t353 As String, ByVal t354 As String, ByVal t355 As String, ByVal t356 As String, ByVal t357 As String, ByVal t358 As String, ByVal t359 As String, ByVal t360 As String,
                  ByVal t361 As String, ByVal t362 As String, ByVal t363 As String, ByVal t364 As String, ByVal t365 As String, ByVal t366 As String, ByVal t367 As String, ByVal t368 As String, ByVal t369 As String, ByVal t370 As String,
                      ByVal t371 As String, ByVal t372 As String, ByVal t373 As String, ByVal t374 As String, ByVal t375 As String, ByVal t376 As String, ByVal t377 As String, ByVal t378 As String, ByVal t379 As String, ByVal t380 As String,
                          ByVal t381 As String, ByVal t382 As String, ByVal t383 As String, ByVal t384 As String, ByVal t385 As String, ByVal t386 As String, ByVal t387 As String, ByVal t388 As String, ByVal t389 As String, ByVal t390 As String,
                      ByVal t391 As String, ByVal t392 As String, ByVal t393 As String, ByVal t394 As String, ByVal t395 As String, ByVal t396 As String, ByVal t397 As String, ByVal t398 As String, ByVal t399 As String, ByVal t400 As String,
                  ByVal t401 As String, ByVal t402 As String, ByVal t403 As String, ByVal t404 As String, ByVal t405 As String, ByVal t406 As String, ByVal t407 As String, ByVal t408 As String, ByVal t409 As String, ByVal t410 As String,
                      ByVal t411 As String, ByVal t412 As String, ByVal t413 As String, ByVal t414 As String, ByVal t415 As String, ByVal t416 As String, ByVal t417 As String, ByVal t418 As String, ByVal t419 As String, ByVal t420 As String,
                                      ByVal t421 As String, ByVal t422 As String, ByVal t423 As String, ByVal t424 As String, ByVal t425 As String, ByVal t426 As String, ByVal t427 As String, ByVal t428 As String, ByVal t429 As String, ByVal t430 As String,
                                      ByVal t431 As String, ByVal t432 As String, ByVal t433 As String, ByVal t434 As String, ByVal t435 As String, ByVal t436 As String, ByVal t437 As String, ByVal t438 As String, ByVal t439 As String, ByVal t440 As String,
                                      ByVal t441 As String, ByVal t442 As String, ByVal t443 As String, ByVal t444 As String, ByVal t445 As String, ByVal t446 As String, ByVal t447 As String, ByVal t448 As String, ByVal t449 As String, ByVal t450 As String,
                                      ByVal t451 As String, ByVal t452 As String,
                      ByVal t500 As String)
        ' Same pattern as update_record9: oCmd is rebuilt per call and only lends its new
        ' connection to cmdU, and a malformed CSUD throws before any Try.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' Column names are fixed, so only the table name comes from the caller. Each column gets a
        ' placeholder @tN, where N is the position of its argument: uname = @t1, urank = @t121,
        ' uc1 = @t153 and uc200 = @t352. Adding or moving a column means changing this text, the
        ' parameter list and valuesU together.
        Dim queryU As String = "update " & table_name & " set " & "uname = @t1, upass = @t2, udate = @t3, upchang = @t4, ugs = @t5 ," &
                                "uacounts = @t6, uacounta = @t7, uacountu = @t8, uacountd = @t9, uacountp = @t10 ," &
                                "umats = @t11, umata = @t12, umatu = @t13, umatd = @t14, umatp = @t15 ," &
                                "uaddrs = @t16, uaddra = @t17, uaddru = @t18, uaddrd = @t19, uaddrp = @t20, uemps = @t21, uempa = @t22, uempu = @t23, uempd = @t24, uempp = @t25, usells = @t26, usella = @t27, usellu = @t28, uselld = @t29, usellp = @t30, ubuys = @t31, ubuya = @t32, ubuyu = @t33, ubuyd = @t34, ubuyp = @t35, uresells = @t36, uresella = @t37, uresellu = @t38, ureselld = @t39, uresellp = @t40, urebuys = @t41, urebuya = @t42, urebuyu = @t43, urebuyd = @t44, urebuyp = @t45, ufirsts = @t46, ufirsta = @t47, ufirstu = @t48, ufirstd = @t49, ufirstp = @t50, ubonds = @t51, ubonda = @t52, ubondu = @t53, ubondd = @t54, ubondp = @t55, ugets = @t56, ugeta = @t57, ugetu = @t58, ugetd = @t59, ugetp = @t60, upays = @t61, upaya = @t62, upayu = @t63, upayd = @t64, upayp = @t65, ubals = @t66, ubala = @t67, ubalu = @t68, ubald = @t69, ubalp = @t70, udailys = @t71, udailya = @t72, udailyu = @t73, udailyd = @t74, udailyp = @t75, ufbonds = @t76, ufbonda = @t77, ufbondu = @t78, ufbondd = @t79, ufbondp = @t80, ubshows = @t81, ubshowp = @t82, uashows = @t83, uashowp = @t84, uscals = @t85, uscalp = @t86, uages = @t87, uagep = @t88, utbs = @t89, utbp = @t90, ummovs = @t91, ummovp = @t92, umpros = @t93, umprop = @t94, uballs = @t95, uballp = @t96, uovers = @t97, uoverp = @t98, uminvs = @t99, uminvp = @t100, umstills = @t101, umstillp = @t102, umshorts = @t103, umshortp = @t104, ummprofs = @t105, ummprofp = @t106, umatmovs = @t107, umatmovp = @t108, ucdraws = @t109, ucdrawp = @t110, umovers = @t111, umoverp = @t112, ummmovs = @t113, ummmovp = @t114, ubalances = @t115, ubalancep = @t116, uprofs = @t117, uprofp = @t118, ubays = @t119, ubayp = @t120, urank = @t121, udbooks = @t122, udbookp = @t123, ubprofs = @t124, ubprofp = @t125, umprofs = @t126, umprofp = @t127, utrads = @t128, utradp = @t129, uplists = @t130, uplistp = @t131, ucds = @t132, ucda = @t133, ucdu = @t134, ucdd = @t135, ucdp = @t136, ucbs = @t137, ucba = @t138, ucbu = @t139, ucbd = @t140, ucbp = @t141, ucss = @t142, ucsa = @t143, ucsu = @t144, ucsd = @t145, ucsp = @t146, ucbos = @t147, ucbop = @t148, ucprs = @t149, ucprp = @t150, ucpr1s = @t151, ucpr1p = @t152, uc1 = @t153, uc2 = @t154, uc3 = @t155, uc4 = @t156, uc5 = @t157, uc6 = @t158, uc7 = @t159, uc8 = @t160, uc9 = @t161, uc10 = @t162, uc11 = @t163, uc12 = @t164, uc13 = @t165, uc14 = @t166, uc15 = @t167, uc16 = @t168, uc17 = @t169, uc18 = @t170, uc19 = @t171, uc20 = @t172, uc21 = @t173, uc22 = @t174, uc23 = @t175, uc24 = @t176, uc25 = @t177, uc26 = @t178, uc27 = @t179, uc28 = @t180, uc29 = @t181, uc30 = @t182, uc31 = @t183, uc32 = @t184, uc33 = @t185, uc34 = @t186, uc35 = @t187, uc36 = @t188, uc37 = @t189, uc38 = @t190, uc39 = @t191 , uc40 = @t192, uc41 = @t193, uc42 = @t194, uc43 = @t195, uc44 = @t196, uc45 = @t197, uc46 = @t198, uc47 = @t199, uc48 = @t200, uc49 = @t201, uc50 = @t202, uc51 = @t203, uc52 = @t204, uc53 = @t205, uc54 = @t206, uc55 = @t207, uc56 = @t208, uc57 = @t209, uc58 = @t210, uc59 = @t211, uc60 = @t212, uc61 = @t213, uc62 = @t214, uc63 = @t215, uc64 = @t216, uc65 = @t217, uc66 = @t218, uc67 = @t219, uc68 = @t220, uc69 = @t221, uc70 = @t222, uc71 = @t223, uc72 = @t224, uc73 = @t225, uc74 = @t226, uc75 = @t227, uc76 = @t228, uc77 = @t229, uc78 = @t230, uc79 = @t231, uc80 = @t232, uc81 = @t233, uc82 = @t234, uc83 = @t235, uc84 = @t236, uc85 = @t237, uc86 = @t238, uc87 = @t239, uc88 = @t240, uc89 = @t241, uc90 = @t242, uc91 = @t243, uc92 = @t244, uc93 = @t245, uc94 = @t246, uc95 = @t247, uc96 = @t248, uc97 = @t249, uc98 = @t250, uc99 = @t251, uc100 = @t252, uc101 = @t253, uc102 = @t254, uc103 = @t255, uc104 = @t256, uc105 = @t257, uc106 = @t258, uc107 = @t259, uc108 = @t260, uc109 = @t261, uc110 = @t262, uc111 = @t263, uc112 = @t264, uc113 = @t265, uc114 = @t266, uc115 = @t267, uc116 = @t268, uc117 = @t269, uc118 = @t270, uc119 = @t271, uc120 = @t272, uc121 = @t273, uc122 = @t274, uc123 = @t275, uc124 = @t276, uc125 = @t277, uc126 = @t278, uc127 = @t279, uc128 = @t280, uc129 = @t281, uc130 = @t282, uc131 = @t283, uc132 = @t284, uc133 = @t285, uc134 = @t286, uc135 = @t287, uc136 = @t288, uc137 = @t289, uc138 = @t290, uc139 = @t291, uc140 = @t292, uc141 = @t293, uc142 = @t294, uc143 = @t295, uc144 = @t296, uc145 = @t297, uc146 = @t298, uc147 = @t299, uc148 = @t300, uc149 = @t301, uc150 = @t302, uc151 = @t303, uc152 = @t304, uc153 = @t305, uc154 = @t306, uc155 = @t307, uc156 = @t308, uc157 = @t309, uc158 = @t310, uc159 = @t311, uc160 = @t312, uc161 = @t313, uc162 = @t314, uc163 = @t315, uc164 = @t316, uc165 = @t317, uc166 = @t318, uc167 = @t319, uc168 = @t320, uc169 = @t321, uc170 = @t322, uc171 = @t323, uc172 = @t324, uc173 = @t325, uc174 = @t326, uc175 = @t327, uc176 = @t328, uc177 = @t329, uc178 = @t330, uc179 = @t331, uc180 = @t332, uc181 = @t333, uc182 = @t334, uc183 = @t335, uc184 = @t336, uc185 = @t337, uc186 = @t338, uc187 = @t339, uc188 = @t340, uc189 = @t341, uc190 = @t342, uc191 = @t343, uc192 = @t344, uc193 = @t345, uc194 = @t346, uc195 = @t347, uc196 = @t348, uc197 = @t349, uc198 = @t350, uc199 = @t351, uc200 = @t352 where serial = @t500"

        ' The command is built while the connection is still closed; opening happens only inside
        ' the Try below.
        Dim cmdU As New SqlCommand(queryU, oCmd.Connection)
        ' Array order is what ties each argument to its placeholder: element i is bound to
        ' @t(i+1), so t1 must stay first and t352 last with no gaps or swaps.
        Dim valuesU() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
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
                                   t291, t292, t293, t294, t295, t296, t297, t298, t299, t300,
                                   t301, t302, t303, t304, t305, t306, t307, t308, t309, t310,
                                   t311, t312, t313, t314, t315, t316, t317, t318, t319, t320,
                                   t321, t322, t323, t324, t325, t326, t327, t328, t329, t330,
                                   t331, t332, t333, t334, t335, t336, t337, t338, t339, t340,
                                   t341, t342, t343, t344, t345, t346, t347, t348, t349, t350,
                                   t351, t352}
        ' Runs once per array element, 352 times for the array as written, so the parameter count
        ' follows the array rather than the query text.
        For i As Integer = 0 To valuesU.Length - 1
            ' The name is built from the index: i = 0 gives "@t1" bound to t1, and i = 351 gives
            ' "@t352" bound to t352. Nothing becomes "" as in update_record9, so a blank argument
            ' writes an empty string instead of NULL.
            cmdU.Parameters.AddWithValue("@t" & (i + 1), If(valuesU(i), ""))
        Next
        ' The key uses the separate name @t500, so it cannot clash with the numbered SET
        ' placeholders; the gap after 352 does not matter because SqlClient matches parameters by
        ' name, not by position.
        cmdU.Parameters.AddWithValue("@t500", If(t500, ""))

        Try
            ' Opening inside the Try routes connection failures to the same Catch as failures of
            ' the statement itself.
            oCmd.Connection.Open()
            ' If a string value cannot be converted to a non-text column type, SQL Server rejects
            ' the whole statement and no column of the row changes. If no row has that serial,
            ' nothing changes and no error is raised.
            cmdU.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown with caption code A2547 and not rethrown, so callers cannot tell
            ' a failed save from a successful one.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2547")
        Finally
            ' Closes the connection whether or not the update ran, so each call leaves no open
            ' connection behind for the next call to reuse.
            oCmd.Connection.Close()

        End Try
    End Sub
End Class
