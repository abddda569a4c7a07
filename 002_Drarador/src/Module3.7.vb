' Creates SQL Server tables with fixed layouts and writes one wide row into one of those layouts,
' each routine using its own connection built from the connection string in CSUD. Every routine
' first replaces the module-level command oCmd and gives it a fresh SqlConnection. It then builds
' a second command, oCmd2, on that same connection, and oCmd2 is the one that actually runs; the
' Finally block closes the connection through oCmd. The table name comes from the caller and is
' spliced into the SQL text, so one routine can serve any number of tables with the same layout.
' insert_table72 and insert_record10 work as a pair: the first makes a table with 426 text columns
' after the identity key, and the second writes exactly 426 values into such a table. The other
' four routines only create tables and say nothing when the CREATE statement fails.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Partial Module Module3

    ''' <summary>
    ''' Creates a table whose first column is an auto-numbered integer primary key that starts at 1
    ''' and steps by 1. It is followed by uname and the columns bas676 through bas1100, all
    ''' varchar(200). That gives 1100 − 676 + 1 = 425 bas columns plus uname, 426 writable columns
    ''' in total, which is the count insert_record10 fills. Any failure, including an existing table
    ''' or an invalid name, is shown in a message box and not raised to the caller.
    ''' </summary>
    Sub insert_table72(ByVal table_name As String)
        ' oCmd is module-level state shared with the rest of Module3 and is overwritten on every
        ' call, so any routine that reads oCmd afterwards gets this new command and its
        ' connection.
        oCmd = New SqlCommand
        ' A new connection per call means nothing stays open between calls; the Finally block
        ' below closes it.
        oCmd.Connection = New SqlConnection(CSUD)
        ' oCmd2 runs the statement on oCmd's connection instead of owning one, so closing
        ' oCmd.Connection at the end also ends oCmd2's session.
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        Try
            ' Opening inside Try sends a failed connection to the message box below. The Finally
            ' still calls Close, which SqlConnection accepts on a connection that never opened.
            oCmd.Connection.Open()
            ' The table name is inserted without brackets or quotes, so it must already be a valid
            ' SQL Server identifier. The line breaks inside this literal become part of the
            ' command text, and SQL Server treats them as whitespace. With table_name "T", the
            ' command begins "create table T(serial int not null Identity (1,1) primary key, uname
            ' varchar(200),bas676 varchar(200),...".
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, uname varchar(200),bas676 varchar(200),bas677 varchar(200),bas678 varchar(200),bas679 varchar(200),bas680 varchar(200),
bas681 varchar(200),bas682 varchar(200),bas683 varchar(200),bas684 varchar(200),bas685 varchar(200),bas686 varchar(200),bas687 varchar(200),bas688 varchar(200),bas689 varchar(200),bas690 varchar(200),
bas691 varchar(200),bas692 varchar(200),bas693 varchar(200),bas694 varchar(200),bas695 varchar(200),bas696 varchar(200),bas697 varchar(200),bas698 varchar(200),bas699 varchar(200),bas700 varchar(200),
bas701 varchar(200),bas702 varchar(200),bas703 varchar(200),bas704 varchar(200),bas705 varchar(200),bas706 varchar(200),bas707 varchar(200),bas708 varchar(200),bas709 varchar(200),bas710 varchar(200),
bas711 varchar(200),bas712 varchar(200),bas713 varchar(200),bas714 varchar(200),bas715 varchar(200),bas716 varchar(200),bas717 varchar(200),bas718 varchar(200),bas719 varchar(200),bas720 varchar(200),
bas721 varchar(200),bas722 varchar(200),bas723 varchar(200),bas724 varchar(200),bas725 varchar(200),bas726 varchar(200),bas727 varchar(200),bas728 varchar(200),bas729 varchar(200),bas730 varchar(200),
bas731 varchar(200),bas732 varchar(200),bas733 varchar(200),bas734 varchar(200),bas735 varchar(200),bas736 varchar(200),bas737 varchar(200),bas738 varchar(200),bas739 varchar(200),bas740 varchar(200),
bas741 varchar(200),bas742 varchar(200),bas743 varchar(200),bas744 varchar(200),bas745 varchar(200),bas746 varchar(200),bas747 varchar(200),bas748 varchar(200),bas749 varchar(200),bas750 varchar(200),
bas751 varchar(200),bas752 varchar(200),bas753 varchar(200),bas754 varchar(200),bas755 varchar(200),bas756 varchar(200),bas757 varchar(200),bas758 varchar(200),bas759 varchar(200),bas760 varchar(200),
bas761 varchar(200),bas762 varchar(200),bas763 varchar(200),bas764 varchar(200),bas765 varchar(200),bas766 varchar(200),bas767 varchar(200),bas768 varchar(200),bas769 varchar(200),bas770 varchar(200),
bas771 varchar(200),bas772 varchar(200),bas773 varchar(200),bas774 varchar(200),bas775 varchar(200),bas776 varchar(200),bas777 varchar(200),bas778 varchar(200),bas779 varchar(200),bas780 varchar(200),
bas781 varchar(200),bas782 varchar(200),bas783 varchar(200),bas784 varchar(200),bas785 varchar(200),bas786 varchar(200),bas787 varchar(200),bas788 varchar(200),bas789 varchar(200),bas790 varchar(200),
bas791 varchar(200),bas792 varchar(200),bas793 varchar(200),bas794 varchar(200),bas795 varchar(200),bas796 varchar(200),bas797 varchar(200),bas798 varchar(200),bas799 varchar(200),bas800 varchar(200),
bas801 varchar(200),bas802 varchar(200),bas803 varchar(200),bas804 varchar(200),bas805 varchar(200),bas806 varchar(200),bas807 varchar(200),bas808 varchar(200),bas809 varchar(200),bas810 varchar(200),
bas811 varchar(200),bas812 varchar(200),bas813 varchar(200),bas814 varchar(200),bas815 varchar(200),bas816 varchar(200),bas817 varchar(200),bas818 varchar(200),bas819 varchar(200),bas820 varchar(200),
bas821 varchar(200),bas822 varchar(200),bas823 varchar(200),bas824 varchar(200),bas825 varchar(200),bas826 varchar(200),bas827 varchar(200),bas828 varchar(200),bas829 varchar(200),bas830 varchar(200),
bas831 varchar(200),bas832 varchar(200),bas833 varchar(200),bas834 varchar(200),bas835 varchar(200),bas836 varchar(200),bas837 varchar(200),bas838 varchar(200),bas839 varchar(200),bas840 varchar(200),
bas841 varchar(200),bas842 varchar(200),bas843 varchar(200),bas844 varchar(200),bas845 varchar(200),bas846 varchar(200),bas847 varchar(200),bas848 varchar(200),bas849 varchar(200),bas850 varchar(200),
bas851 varchar(200),bas852 varchar(200),bas853 varchar(200),bas854 varchar(200),bas855 varchar(200),bas856 varchar(200),bas857 varchar(200),bas858 varchar(200),bas859 varchar(200),bas860 varchar(200),
bas861 varchar(200),bas862 varchar(200),bas863 varchar(200),bas864 varchar(200),bas865 varchar(200),bas866 varchar(200),bas867 varchar(200),bas868 varchar(200),bas869 varchar(200),bas870 varchar(200),
bas871 varchar(200),bas872 varchar(200),bas873 varchar(200),bas874 varchar(200),bas875 varchar(200),bas876 varchar(200),bas877 varchar(200),bas878 varchar(200),bas879 varchar(200),bas880 varchar(200),
bas881 varchar(200),bas882 varchar(200),bas883 varchar(200),bas884 varchar(200),bas885 varchar(200),bas886 varchar(200),bas887 varchar(200),bas888 varchar(200),bas889 varchar(200),bas890 varchar(200),
bas891 varchar(200),bas892 varchar(200),bas893 varchar(200),bas894 varchar(200),bas895 varchar(200),bas896 varchar(200),bas897 varchar(200),bas898 varchar(200),bas899 varchar(200),bas900 varchar(200),
bas901 varchar(200),bas902 varchar(200),bas903 varchar(200),bas904 varchar(200),bas905 varchar(200),bas906 varchar(200),bas907 varchar(200),bas908 varchar(200),bas909 varchar(200),bas910 varchar(200),
bas911 varchar(200),bas912 varchar(200),bas913 varchar(200),bas914 varchar(200),bas915 varchar(200),bas916 varchar(200),bas917 varchar(200),bas918 varchar(200),bas919 varchar(200),bas920 varchar(200),
bas921 varchar(200),bas922 varchar(200),bas923 varchar(200),bas924 varchar(200),bas925 varchar(200),bas926 varchar(200),bas927 varchar(200),bas928 varchar(200),bas929 varchar(200),bas930 varchar(200),
bas931 varchar(200),bas932 varchar(200),bas933 varchar(200),bas934 varchar(200),bas935 varchar(200),bas936 varchar(200),bas937 varchar(200),bas938 varchar(200),bas939 varchar(200),bas940 varchar(200),
bas941 varchar(200),bas942 varchar(200),bas943 varchar(200),bas944 varchar(200),bas945 varchar(200),bas946 varchar(200),bas947 varchar(200),bas948 varchar(200),bas949 varchar(200),bas950 varchar(200),
bas951 varchar(200),bas952 varchar(200),bas953 varchar(200),bas954 varchar(200),bas955 varchar(200),bas956 varchar(200),bas957 varchar(200),bas958 varchar(200),bas959 varchar(200),bas960 varchar(200),
bas961 varchar(200),bas962 varchar(200),bas963 varchar(200),bas964 varchar(200),bas965 varchar(200),bas966 varchar(200),bas967 varchar(200),bas968 varchar(200),bas969 varchar(200),bas970 varchar(200),
bas971 varchar(200),bas972 varchar(200),bas973 varchar(200),bas974 varchar(200),bas975 varchar(200),bas976 varchar(200),bas977 varchar(200),bas978 varchar(200),bas979 varchar(200),bas980 varchar(200),
bas981 varchar(200),bas982 varchar(200),bas983 varchar(200),bas984 varchar(200),bas985 varchar(200),bas986 varchar(200),bas987 varchar(200),bas988 varchar(200),bas989 varchar(200),bas990 varchar(200),
bas991 varchar(200),bas992 varchar(200),bas993 varchar(200),bas994 varchar(200),bas995 varchar(200),bas996 varchar(200),bas997 varchar(200),bas998 varchar(200),bas999 varchar(200),bas1000 varchar(200),
bas1001 varchar(200),bas1002 varchar(200),bas1003 varchar(200),bas1004 varchar(200),bas1005 varchar(200),bas1006 varchar(200),bas1007 varchar(200),bas1008 varchar(200),bas1009 varchar(200),bas1010 varchar(200),
bas1011 varchar(200),bas1012 varchar(200),bas1013 varchar(200),bas1014 varchar(200),bas1015 varchar(200),bas1016 varchar(200),bas1017 varchar(200),bas1018 varchar(200),bas1019 varchar(200),bas1020 varchar(200),
bas1021 varchar(200),bas1022 varchar(200),bas1023 varchar(200),bas1024 varchar(200),bas1025 varchar(200),bas1026 varchar(200),bas1027 varchar(200),bas1028 varchar(200),bas1029 varchar(200),bas1030 varchar(200),
bas1031 varchar(200),bas1032 varchar(200),bas1033 varchar(200),bas1034 varchar(200),bas1035 varchar(200),bas1036 varchar(200),bas1037 varchar(200),bas1038 varchar(200),bas1039 varchar(200),bas1040 varchar(200),
bas1041 varchar(200),bas1042 varchar(200),bas1043 varchar(200),bas1044 varchar(200),bas1045 varchar(200),bas1046 varchar(200),bas1047 varchar(200),bas1048 varchar(200),bas1049 varchar(200),bas1050 varchar(200),
bas1051 varchar(200),bas1052 varchar(200),bas1053 varchar(200),bas1054 varchar(200),bas1055 varchar(200),bas1056 varchar(200),bas1057 varchar(200),bas1058 varchar(200),bas1059 varchar(200),bas1060 varchar(200),
bas1061 varchar(200),bas1062 varchar(200),bas1063 varchar(200),bas1064 varchar(200),bas1065 varchar(200),bas1066 varchar(200),bas1067 varchar(200),bas1068 varchar(200),bas1069 varchar(200),bas1070 varchar(200),
bas1071 varchar(200),bas1072 varchar(200),bas1073 varchar(200),bas1074 varchar(200),bas1075 varchar(200),bas1076 varchar(200),bas1077 varchar(200),bas1078 varchar(200),bas1079 varchar(200),bas1080 varchar(200),
bas1081 varchar(200),bas1082 varchar(200),bas1083 varchar(200),bas1084 varchar(200),bas1085 varchar(200),bas1086 varchar(200),bas1087 varchar(200),bas1088 varchar(200),bas1089 varchar(200),bas1090 varchar(200),
bas1091 varchar(200),bas1092 varchar(200),bas1093 varchar(200),bas1094 varchar(200),bas1095 varchar(200),bas1096 varchar(200),bas1097 varchar(200),bas1098 varchar(200),bas1099 varchar(200),bas1100 varchar(200))"
            ' Runs the CREATE TABLE; the returned count means nothing for a DDL statement and is
            ' discarded.
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' The title carries A5059, which tells this failure apart from the insert failure in
            ' insert_record10, shown with A5060.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5059")
        Finally
            ' Runs whether or not the CREATE succeeded, so the connection is released before the
            ' routine returns.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row whose 426 values, t1 to t426, map in order onto the non-identity columns of
    ''' a table built by insert_table72. t1 goes to uname and t2 to bas676; in general tn goes to
    ''' bas(674 + n), so t426 lands in bas1100. The statement has no column list, so SQL Server
    ''' fills the identity column itself and matches the other values by position. A table with a
    ''' different number of columns makes the insert fail.
    ''' </summary>
    Sub insert_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String, ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String, ByVal t215 As String, ByVal t216 As String, ByVal t217 As String, ByVal t218 As String, ByVal t219 As String, ByVal t220 As String, ByVal t221 As String, ByVal t222 As String, ByVal t223 As String, ByVal t224 As String, ByVal t225 As String, ByVal t226 As String, ByVal t227 As String, ByVal t228 As String, ByVal t229 As String, ByVal t230 As String, ByVal t231 As String, ByVal t232 As String, ByVal t233 As String, ByVal t234 As String, ByVal t235 As String, ByVal t236 As String, ByVal t237 As String, ByVal t238 As String, ByVal t239 As String, ByVal t240 As String, ByVal t241 As String, ByVal t242 As String, ByVal t243 As String, ByVal t244 As String, ByVal t245 As String, ByVal t246 As String, ByVal t247 As String, ByVal t248 As String, ByVal t249 As String, ByVal t250 As String, ByVal t251 As String, ByVal t252 As String, ByVal t253 As String, ByVal t254 As String, ByVal t255 As String, ByVal t256 As String, ByVal t257 As String, ByVal t258 As String, ByVal t259 As String, ByVal t260 As String, ByVal t261 As String, ByVal t262 As String, ByVal t263 As String, ByVal t264 As String, ByVal t265 As String, ByVal t266 As String, ByVal t267 As String, ByVal t268 As String, ByVal t269 As String, ByVal t270 As String, ByVal t271 As String, ByVal t272 As String, ByVal t273 As String, ByVal t274 As String, ByVal t275 As String, ByVal t276 As String, ByVal t277 As String, ByVal t278 As String, ByVal t279 As String, ByVal t280 As String, ByVal t281 As String, ByVal t282 As String, ByVal t283 As String, ByVal t284 As String, ByVal t285 As String, ByVal t286 As String, ByVal t287 As String, ByVal t288 As String, ByVal t289 As String, ByVal t290 As String, ByVal t291 As String, ByVal t292 As String, ByVal t293 As String, ByVal t294 As String, ByVal t295 As String, ByVal t296 As String, ByVal t297 As String, ByVal t298 As String, ByVal t299 As String, ByVal t300 As String, ByVal t301 As String, ByVal t302 As String, ByVal t303 As String, ByVal t304 As String, ByVal t305 As String, ByVal t306 As String, ByVal t307 As String, ByVal t308 As String, ByVal t309 As String, ByVal t310 As String, ByVal t311 As String, ByVal t312 As String, ByVal t313 As String, ByVal t314 As String, ByVal t315 As String, ByVal t316 As String, ByVal t317 As String, ByVal t318 As String, ByVal t319 As String, ByVal t320 As String, ByVal t321 As String, ByVal t322 As String, ByVal t323 As String, ByVal t324 As String, ByVal t325 As String, ByVal t326 As String, ByVal t327 As String, ByVal t328 As String, ByVal t329 As String, ByVal t330 As String, ByVal t331 As String, ByVal t332 As String, ByVal t333 As String, ByVal t334 As String, ByVal t335 As String, ByVal t336 As String, ByVal t337 As String, ByVal t338 As String, ByVal t339 As String, ByVal t340 As String, ByVal t341 As String, ByVal t342 As String, ByVal t343 As String, ByVal t344 As String, ByVal t345 As String, ByVal t346 As String, ByVal t347 As String, ByVal t348 As String, ByVal t349 As String, ByVal t350 As String, ByVal t351 As String, ByVal t352 As String, ByVal t353 As String, ByVal t354 As String, ByVal t355 As String, ByVal t356 As String, ByVal t357 As String, ByVal t358 As String, ByVal t359 As String, ByVal t360 As String, ByVal t361 As String, ByVal t362 As String, ByVal t363 As String, ByVal t364 As String, ByVal t365 As String, ByVal t366 As String, ByVal t367 As String, ByVal t368 As String, ByVal t369 As String, ByVal t370 As String, ByVal t371 As String, ByVal t372 As String, ByVal t373 As String, ByVal t374 As String, ByVal t375 As String, ByVal t376 As String, ByVal t377 As String, ByVal t378 As String, ByVal t379 As String, ByVal t380 As String, ByVal t381 As String, ByVal t382 As String, ByVal t383 As String, ByVal t384 As String, ByVal t385 As String, ByVal t386 As String, ByVal t387 As String, ByVal t388 As String, ByVal t389 As String, ByVal t390 As String, ByVal t391 As String, ByVal t392 As String, ByVal t393 As String, ByVal t394 As String, ByVal t395 As String, ByVal t396 As String, ByVal t397 As String, ByVal t398 As String, ByVal t399 As String, ByVal t400 As String, ByVal t401 As String, ByVal t402 As String, ByVal t403 As String, ByVal t404 As String, ByVal t405 As String, ByVal t406 As String, ByVal t407 As String, ByVal t408 As String, ByVal t409 As String, ByVal t410 As String, ByVal t411 As String, ByVal t412 As String, ByVal t413 As String, ByVal t414 As String, ByVal t415 As String, ByVal t416 As String, ByVal t417 As String, ByVal t418 As String, ByVal t419 As String, ByVal t420 As String, ByVal t421 As String, ByVal t422 As String, ByVal t423 As String, ByVal t424 As String, ByVal t425 As String, ByVal t426 As String)
        ' Same connection setup as insert_table72: oCmd is replaced, and its new connection is
        ' shared with oCmd2.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Holding the arguments in an array lets the loop below name and bind them by index;
            ' position i holds t(i + 1).
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140, t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160, t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180, t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200, t201, t202, t203, t204, t205, t206, t207, t208, t209, t210, t211, t212, t213, t214, t215, t216, t217, t218, t219, t220, t221, t222, t223, t224, t225, t226, t227, t228, t229, t230, t231, t232, t233, t234, t235, t236, t237, t238, t239, t240, t241, t242, t243, t244, t245, t246, t247, t248, t249, t250, t251, t252, t253, t254, t255, t256, t257, t258, t259, t260, t261, t262, t263, t264, t265, t266, t267, t268, t269, t270, t271, t272, t273, t274, t275, t276, t277, t278, t279, t280, t281, t282, t283, t284, t285, t286, t287, t288, t289, t290, t291, t292, t293, t294, t295, t296, t297, t298, t299, t300, t301, t302, t303, t304, t305, t306, t307, t308, t309, t310, t311, t312, t313, t314, t315, t316, t317, t318, t319, t320, t321, t322, t323, t324, t325, t326, t327, t328, t329, t330, t331, t332, t333, t334, t335, t336, t337, t338, t339, t340, t341, t342, t343, t344, t345, t346, t347, t348, t349, t350, t351, t352, t353, t354, t355, t356, t357, t358, t359, t360, t361, t362, t363, t364, t365, t366, t367, t368, t369, t370, t371, t372, t373, t374, t375, t376, t377, t378, t379, t380, t381, t382, t383, t384, t385, t386, t387, t388, t389, t390, t391, t392, t393, t394, t395, t396, t397, t398, t399, t400, t401, t402, t403, t404, t405, t406, t407, t408, t409, t410, t411, t412, t413, t414, t415, t416, t417, t418, t419, t420, t421, t422, t423, t424, t425, t426}
            ' The VALUES list starts right after this opening parenthesis, and the loop appends
            ' placeholders to it.
            Dim sql As String = "insert into " & table_name & " values ( "
            ' Builds the placeholder text and the parameter collection in the same pass, so each
            ' placeholder always has a matching parameter. Trace: i = 0 appends "@t1", i = 1
            ' appends ",@t2", and after i = 425 the text reads "insert into T values (
            ' @t1,@t2,...,@t426".
            For i As Integer = 0 To vals.Length - 1
                ' A comma goes before every placeholder except the first, so the list has no
                ' leading or trailing comma.
                If i > 0 Then sql &= ","
                sql &= "@t" & (i + 1).ToString()
                ' A Nothing argument is bound as an empty string, so the row stores '' instead of
                ' SQL NULL for it. AddWithValue infers a Unicode string parameter from each
                ' String. With SQL Server's default settings, a value longer than the 200
                ' characters the columns hold makes the whole insert fail. The 426 parameters stay
                ' below SQL Server's limit of 2100 per command.
                oCmd2.Parameters.AddWithValue("@t" & (i + 1).ToString(), If(vals(i), ""))
            Next
            ' The closing parenthesis completes the VALUES list, so the text ends "...
            ' @t425,@t426)".
            oCmd2.CommandText = sql & ")"
            ' Values travel as parameters, not as SQL text, so quotes or commas inside a value do
            ' not change the statement; only table_name is part of the text.
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors such as a missing table, a wrong column count or an over-long value are shown
            ' with A5060 and not passed on. The caller therefore cannot tell from the call alone
            ' whether the row was written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5060")
        Finally
            ' Closes the shared connection after success and failure alike.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table keyed by an identity column, with bnumber, acount and material as required
    ''' text columns. It then has six repeated groups, amo1/ppu1/sum1 through amo6/ppu6/sum6, and
    ''' many further columns, with most numbers stored as decimal(18,8). Unlike insert_tablebill5,
    ''' it has an agent column, keeps narrower widths such as bdate varchar(10) and payway
    ''' varchar(5), and has no orderz column.
    ''' </summary>
    Sub insert_billx2(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        ' Open is called before the Try, so a connection failure reaches the caller as an
        ' exception and the Finally below does not run. Only errors from the CREATE itself are
        ' caught.
        oCmd.Connection.Open()
        Try
            ' decimal(18,8) keeps 8 digits after the point and 10 before it, so the largest value
            ' these columns accept is 9999999999.99999999. Besides bnumber, acount and material,
            ' the not null columns are a_out, a_in, ppu, s_house, discount, c_amount, bdate,
            ' payway, bkind, price, mmed, fdiscount, diskind, msum, profit and transport. Every
            ' later insert into this table must supply values for all of them.
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar (30) not null,acount varchar (100) not null,material varchar (100) not null,amo1 decimal (18,8),ppu1 decimal (18,8),sum1 decimal (18,8),amo2 decimal (18,8),ppu2 decimal (18,8),sum2 decimal (18,8),amo3 decimal (18,8),ppu3 decimal (18,8),sum3 decimal (18,8),amo4 decimal (18,8),ppu4 decimal (18,8),sum4 decimal (18,8),amo5 decimal (18,8),ppu5 decimal (18,8),sum5 decimal (18,8),amo6 decimal (18,8),ppu6 decimal (18,8),sum6 decimal (18,8),kind int,a_out decimal (18,8) not null,a_in decimal (18,8) not null,ppu  decimal (18,8) not null ,s_house varchar (50) not null,discount decimal (18,8) not null ,c_amount decimal (18,8) not null,bdate varchar (10) not null,payway varchar (5) not null,bkind varchar (15) not null,price  decimal (18,8) not null ,mmed  decimal (18,8) not null ,declaration varchar (300),scubnum varchar (20),fdiscount decimal (18,8) not null ,diskind int not null,msum decimal (18,8) not null ,profit decimal (18,8) not null ,transport decimal (18,8) not null ,place varchar (50),amo decimal (18,8) ,unite varchar (15),bname varchar (50),brank int,perprof varchar (20),gprof varchar (20),lpay varchar (20),lsel varchar (20),aco_bal varchar (20),opp_aco varchar (100),carde varchar(MAX),agent varchar (100),m_center varchar (100),m_discount varchar (100),m_tran varchar (100),v_end varchar (10))"
            ' The empty Catch that follows swallows any error from this statement. Calling the
            ' routine for an existing table leaves that table untouched and reports nothing.
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            ' Reached only after a successful Open; it closes the connection whether the CREATE
            ' worked or not.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table where every field after the key is varchar except snum, which is an int.
    ''' Values such as amo, ssum and gen_sum are therefore stored and sorted as text, where '10'
    ''' sorts before '9'. scom varchar(150), snum int and bnumber varchar(30) also appear with the
    ''' same types in the tables made by insert_sbon1 and insert_spromat1. bnumber also has the
    ''' varchar(30) width used in the two bill-style tables.
    ''' </summary>
    Sub insert_smat1(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        ' Same order as insert_billx2: a failed Open reaches the caller, while a failed CREATE is
        ' silently ignored.
        oCmd.Connection.Open()
        Try
            ' With table_name "X", the command is "create table X(serial int not null Identity
            ' (1,1) primary key ,material varchar (150),... bnumber varchar (30))". A name that
            ' needs brackets must arrive already bracketed.
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key ,material varchar (150),amo varchar (50),unite varchar (50),med varchar (50),ssum varchar (50), stor varchar (50),gen_sum varchar (50),scom varchar (150), snum int , bnumber varchar (30))"
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table with the text columns deb, acount, decl (up to 300 characters), gsum, scom,
    ''' bnumber, kind and mrk, plus the integer snum. Every column after the key allows NULL, so an
    ''' insert with a column list may supply any subset of them.
    ''' </summary>
    Sub insert_sbon1(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        ' Open sits outside Try here too, so connection errors reach the caller.
        oCmd.Connection.Open()
        Try
            ' This creates the same kind of command as the other routines: the caller's name
            ' followed by this fixed column list, with serial generated by SQL Server.
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,deb varchar (50),acount varchar (150),decl varchar (300),gsum varchar (50),scom varchar (150),snum int,bnumber varchar (30),kind varchar (50), mrk varchar (50))"
            ' If the table exists or the name is invalid, the exception is dropped by the empty
            ' Catch and the caller continues as if the table had been made.
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table whose columns parallel insert_smat1 under _pro-suffixed names (mat_pro,
    ''' amo_pro, unite_pro, med_pro, sum_pro, stor_pro, gsum_pro), plus an extra per_amo. The shared
    ''' scom, snum and bnumber columns follow. As there, every field is varchar except snum.
    ''' </summary>
    Sub insert_spromat1(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        ' As in the other create-only routines, only errors after this Open are caught.
        oCmd.Connection.Open()
        Try
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key ,mat_pro varchar (150),amo_pro varchar (50),unite_pro varchar (50),per_amo varchar (50),med_pro varchar (50),sum_pro varchar (50), stor_pro varchar (50),gsum_pro varchar (50),scom varchar (150),snum int, bnumber varchar (30) )"
            ' A failed CREATE here is discarded by the empty Catch below, leaving any existing
            ' table as it was.
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            ' Closes the connection whether or not the statement succeeded.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table with the same column order as insert_billx2, with three differences. It has
    ''' no agent column, it widens many text columns to 50 (bdate, payway, bkind, scubnum, unite,
    ''' perprof, gprof, lpay, lsel, aco_bal and v_end), and it adds an int column orderz at the end.
    ''' Both layouts have the same number of columns, but a row written by position for one does not
    ''' fit the other. The missing agent shifts m_center, m_discount, m_tran and v_end one place
    ''' earlier.
    ''' </summary>
    Sub insert_tablebill5(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        ' Open outside Try, so a connection error reaches the caller instead of being ignored.
        oCmd.Connection.Open()
        Try
            ' The not null columns are the same set as in insert_billx2. Inserts must still supply
            ' bnumber, acount, material and the required numeric and text fields, while orderz may
            ' be left NULL.
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar (30) not null,acount varchar (100) not null,material varchar (100) not null,amo1 decimal (18,8),ppu1 decimal (18,8),sum1 decimal (18,8),amo2 decimal (18,8),ppu2 decimal (18,8),sum2 decimal (18,8),amo3 decimal (18,8),ppu3 decimal (18,8),sum3 decimal (18,8),amo4 decimal (18,8),ppu4 decimal (18,8),sum4 decimal (18,8),amo5 decimal (18,8),ppu5 decimal (18,8),sum5 decimal (18,8),amo6 decimal (18,8),ppu6 decimal (18,8),sum6 decimal (18,8),kind int,a_out decimal (18,8) not null,a_in decimal (18,8) not null,ppu  decimal (18,8) not null ,s_house varchar (50) not null,discount decimal (18,8) not null ,c_amount decimal (18,8) not null,bdate varchar (50) not null,payway varchar (50) not null,bkind varchar (50) not null,price  decimal (18,8) not null ,mmed  decimal (18,8) not null ,declaration varchar (300),scubnum varchar (50),fdiscount decimal (18,8) not null ,diskind int not null,msum decimal (18,8) not null ,profit decimal (18,8) not null ,transport decimal (18,8) not null ,place varchar (50),amo decimal (18,8) ,unite varchar (50),bname varchar (50),brank int,perprof varchar (50),gprof varchar (50),lpay varchar (50),lsel varchar (50),aco_bal varchar (50),opp_aco varchar (100),carde varchar(MAX),m_center varchar (100),m_discount varchar (100),m_tran varchar (100),v_end varchar (50), orderz int)"
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            ' Closes the connection after the CREATE, whether it succeeded or its error was
            ' silently ignored.
            oCmd.Connection.Close()
        End Try
    End Sub
End Module
