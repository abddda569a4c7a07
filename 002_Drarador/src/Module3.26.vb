' Two jobs are done here. up_tree walks the treetable rows whose cchek is 0 or 1, in fraction
' order. For each row it opens the table named by that row's acom column and labels each cash or
' deferred sale row with an English account name, a short code and the tree row's tdate. The other
' routines each create one SQL Server table with a fixed column layout under a name the caller
' supplies. They all use the connection string CSUD and the same open, execute and close steps.
' Every routine catches its own exceptions and reports them in a message box with its own code, so
' callers get no error back and cannot tell failure from success.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports System.Drawing

Partial Module Module3

    ''' <summary>
    ''' Two nested loops do the work: the outer one runs over qualifying treetable rows and the
    ''' inner one over the matching sale rows of the table that row names. With 3 tree rows and 10
    ''' matching sales in each named table, update_record19 is called 30 times.
    ''' </summary>
    Sub up_tree()
        ' An exception anywhere ends both loops at once; there is no transaction, so updates
        ' already made for earlier rows stay in place.
        Try

            Dim strdateupd As String = GetDateSerial()

            ' Only rows with cchek 0 or 1 are visited. Ordering by fraction fixes which per-row
            ' tables are handled first, and so which updates are already done if an error stops
            ' the run.
            strSQL300 = "select * from treetable where cchek = 0 or cchek = 1 order by fraction"
            data_adapter300 = New SqlDataAdapter(strSQL300, CSUD)
            data_set300 = New DataSet
            ' Fill opens and closes the connection itself when it finds it closed, so no explicit
            ' Open is needed for either query in this method.
            data_adapter300.Fill(data_set300)
            ' kk300 is the last row index rather than the count; an empty result gives -1, so the
            ' For loop body never runs and nothing is updated.
            kk300 = data_set300.Tables(0).Rows.Count - 1
            For rr = 0 To kk300

                ' data_row300 keeps pointing at this tree row for the whole inner loop, because
                ' its tdate is written into every sale row of the named table.
                data_row300 = data_set300.Tables(0).Rows(rr)

                Dim acom As String
                Dim bkind As String
                Dim v16 As String
                Dim re As String
                Dim acunt6 As String
                Dim acunt7 As String

                ' The acom value names a per-row table; Modify_table is applied three times in
                ' sequence, and only the result of the third pass is used as that table name.
                acom = Modify_table(data_row300("acom"))
                acom = Modify_table(acom)
                acom = Modify_table(acom)

                ' These two labels must match the stored bkind text exactly, since they are used
                ' both as the SQL filter and in the If below; the code pairs the first label with
                ' Cash sales and the second with Futures sales.
                bkind = "مبيع نقدي"
                v16 = "مبيع آجل"

                ' acom is placed into the statement verbatim, so it must already be a valid table
                ' name; the two labels become quoted string literals in the WHERE clause.
                strSQL12 = "select * from " & acom & " where bkind ='" & bkind & "' or bkind ='" & v16 & "'"
                data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
                ' Data Set
                data_set12 = New DataSet
                ' Data Adapter -> DataSet
                data_adapter12.Fill(data_set12)
                ' As with kk300, a named table with no cash or deferred sales gives -1 here and
                ' the inner loop is skipped for this tree row.
                kk12 = data_set12.Tables(0).Rows.Count - 1

                For ss As Integer = 0 To kk12

                    data_row12 = data_set12.Tables(0).Rows(ss)

                    ' The deferred label is tested first; deferred sales get the name Futures
                    ' sales with code i1, and cash sales get Cash sales with code i2.
                    If data_row12("bkind") = v16 Then
                        acunt6 = "Futures sales"
                        acunt7 = "i1"

                    ElseIf data_row12("bkind") = bkind Then
                        acunt6 = "Cash sales"
                        acunt7 = "i2"

                    End If

                    ' The call names the serial column and this sale row's serial value, then
                    ' three column and value pairs: acunt6 and acunt7 from the branch above, and
                    ' acunt8 from the tree row's tdate, so all sales under one tree row get the
                    ' same acunt8.
                    update_record19(acom, "serial", data_row12("serial"), "acunt6", acunt6, "acunt7", acunt7, "acunt8", data_row300("tdate"))


                Next

            Next

        Catch ex As Exception
            ' The title carries A2957, a code that differs from every other routine in this
            ' module, so the message shows which procedure failed; control then returns to the
            ' caller normally.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2957")

        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Today's date as yyyy/MM/dd text.
    ''' </summary>
    Function GetDateSerial() As String
        ' In a .NET format string the slash is the current culture's date separator, so under a
        ' culture that uses a dot the result reads yyyy.MM.dd rather than yyyy/MM/dd.
        Return Format(Today, "yyyy/MM/dd")
    End Function
    ''' <summary>
    ''' Creates a table with twelve bshow columns, each varchar(350) and declared not null, so every
    ''' insert must supply all twelve. serial is an identity column that starts at 1, rises by 1 and
    ''' is the primary key.
    ''' </summary>
    Public Sub insert_table226M(ByVal table_name As String)


        ' oCmd is replaced on every call and only its Connection is used. cm runs the statement
        ' over that same connection, which lets the Finally block close it through oCmd.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cm As New SqlCommand("", oCmd.Connection)
        Try
            ' Open sits inside Try, so a bad connection string or an unreachable server is
            ' reported through the message box instead of being thrown to the caller.
            oCmd.Connection.Open()
            ' table_name is inserted verbatim and must be a valid table name. If a table with that
            ' name already exists, CREATE TABLE fails and the Catch shows the server's message;
            ' nothing is dropped or changed.
            cm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bshow1 varchar (350) not null,bshow2 varchar (350) not null,bshow3 varchar (350) not null,bshow4 varchar (350) not null,bshow5 varchar (350) not null,bshow6 varchar (350) not null,bshow7 varchar (350) not null,bshow8 varchar (350) not null,bshow9 varchar (350) not null,bshow10 varchar (350) not null,bshow11 varchar (350) not null,bshow12 varchar (350) not null)"
            ' For a statement like CREATE TABLE, ExecuteNonQuery returns -1, and the result is not
            ' used.
            cm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1998")
        Finally
            ' Close runs whether or not the create succeeded; calling Close on a connection that
            ' never opened does nothing.
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Builds fifty nullable columns, hamzat1 to hamzat50, each varchar(1200). A row can therefore
    ''' be inserted with any subset of them filled.
    ''' </summary>
    Public Sub insert_table67m(ByVal table_name As String)


        ' The connection handling matches insert_table226M: a fresh connection is held in oCmd, cm
        ' runs on it, and Finally closes it.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, hamzat1 varchar (1200) , hamzat2 varchar (1200), hamzat3 varchar (1200) ,hamzat4 varchar (1200),hamzat5 varchar (1200) ,hamzat6 varchar (1200) ,hamzat7 varchar (1200),hamzat8 varchar (1200) ,hamzat9 varchar (1200) ,hamzat10 varchar (1200)  ,hamzat11 varchar (1200),hamzat12 varchar (1200) ,hamzat13 varchar (1200) ,hamzat14 varchar (1200) ,hamzat15 varchar (1200) ,hamzat16 varchar (1200),hamzat17 varchar (1200),hamzat18 varchar (1200) ,hamzat19 varchar (1200) ,hamzat20 varchar (1200) ,hamzat21 varchar (1200) ,hamzat22 varchar (1200) ,hamzat23 varchar (1200) ,hamzat24 varchar (1200) ,hamzat25 varchar (1200) ,hamzat26 varchar (1200) ,hamzat27 varchar (1200) ,hamzat28 varchar (1200) ,hamzat29 varchar (1200),hamzat30 varchar (1200) ,hamzat31 varchar (1200) ,hamzat32 varchar (1200),hamzat33 varchar (1200) ,hamzat34 varchar (1200) ,hamzat35 varchar (1200) ,hamzat36 varchar (1200) ,hamzat37 varchar (1200) ,hamzat38 varchar (1200) ,hamzat39 varchar (1200) ,hamzat40 varchar (1200),hamzat41 varchar (1200),hamzat42 varchar (1200),hamzat43 varchar (1200),hamzat44 varchar (1200),hamzat45 varchar (1200),hamzat46 varchar (1200),hamzat47 varchar (1200),hamzat48 varchar (1200),hamzat49 varchar (1200),hamzat50 varchar (1200))"
            cm.ExecuteNonQuery()
        Catch ex As Exception
            ' A1206 identifies this routine in the message title; a failed create is reported only
            ' here.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1206")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates 440 nullable varchar(200) columns named taa01 to taa440. Only taa01 to taa09 carry a
    ''' leading zero, so code that builds these names must pad numbers below 10 to two digits and
    ''' leave 10 and above as they are.
    ''' </summary>
    Public Sub insert_table400_s(ByVal table_name As String)


        ' The open, execute and close steps are the same as in the routines above, and the table
        ' name again goes into the statement as is.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar(200) ,taa02 varchar(200) ,taa03 varchar(200) ,taa04 varchar(200),taa05 varchar(200),taa06 varchar(200),taa07 varchar(200),taa08 varchar(200),taa09 varchar(200),taa10 varchar(200),taa11 varchar(200),taa12 varchar(200),taa13 varchar(200),taa14 varchar(200),taa15 varchar(200),taa16 varchar(200),taa17 varchar(200),taa18 varchar(200),taa19 varchar(200),taa20 varchar(200),taa21 varchar(200),taa22 varchar(200),taa23 varchar(200) ,taa24 varchar(200) ,taa25 varchar(200)  ,taa26 varchar(200) ,taa27 varchar(200)  ,taa28 varchar(200) ,taa29 varchar(200) ,taa30 varchar(200) ,taa31 varchar(200) ,taa32 varchar(200)  ,taa33 varchar(200)  ,taa34 varchar(200),taa35 varchar(200),taa36 varchar(200)  ,taa37 varchar(200) ,taa38 varchar(200)  ,taa39 varchar(200)  ,taa40 varchar(200)  ,taa41 varchar(200),taa42 varchar(200) , taa43 varchar(200),taa44 varchar(200),taa45 varchar(200),taa46 varchar(200),taa47 varchar(200),taa48 varchar(200),taa49 varchar(200),taa50 varchar(200), taa51 varchar(200) ,taa52 varchar(200) ,taa53 varchar(200) ,taa54 varchar(200),taa55 varchar(200),taa56 varchar(200),taa57 varchar(200),taa58 varchar(200),taa59 varchar(200),taa60 varchar(200),taa61 varchar(200),taa62 varchar(200),taa63 varchar(200),taa64 varchar(200),taa65 varchar(200),taa66 varchar(200),taa67 varchar(200),taa68 varchar(200),taa69 varchar(200),taa70 varchar(200),taa71 varchar(200),taa72 varchar(200),taa73 varchar(200) ,taa74 varchar(200) ,taa75 varchar(200)  ,taa76 varchar(200) ,taa77 varchar(200)  ,taa78 varchar(200) ,taa79 varchar(200) ,taa80 varchar(200) ,taa81 varchar(200) ,taa82 varchar(200)  ,taa83 varchar(200)  ,taa84 varchar(200),taa85 varchar(200),taa86 varchar(200)  ,taa87 varchar(200) ,taa88 varchar(200)  ,taa89 varchar(200)  ,taa90 varchar(200)  ,taa91 varchar(200),taa92 varchar(200) , taa93 varchar(200),taa94 varchar(200),taa95 varchar(200),taa96 varchar(200),taa97 varchar(200),taa98 varchar(200),taa99 varchar(200),taa100 varchar(200), taa101 varchar(200) ,taa102 varchar(200) ,taa103 varchar(200) ,taa104 varchar(200),taa105 varchar(200),taa106 varchar(200),taa107 varchar(200),taa108 varchar(200),taa109 varchar(200),taa110 varchar(200),taa111 varchar(200),taa112 varchar(200),taa113 varchar(200),taa114 varchar(200),taa115 varchar(200),taa116 varchar(200),taa117 varchar(200),taa118 varchar(200),taa119 varchar(200),taa120 varchar(200),taa121 varchar(200),taa122 varchar(200),taa123 varchar(200) ,taa124 varchar(200) ,taa125 varchar(200)  ,taa126 varchar(200) ,taa127 varchar(200)  ,taa128 varchar(200) ,taa129 varchar(200) ,taa130 varchar(200) ,taa131 varchar(200) ,taa132 varchar(200) ,taa133 varchar(200) ,taa134 varchar(200),taa135 varchar(200),taa136 varchar(200)  ,taa137 varchar(200) ,taa138 varchar(200)  ,taa139 varchar(200)  ,taa140 varchar(200)  ,taa141 varchar(200),taa142 varchar(200) , taa143 varchar(200),taa144 varchar(200),taa145 varchar(200),taa146 varchar(200),taa147 varchar(200),taa148 varchar(200),taa149 varchar(200),taa150 varchar(200), taa151 varchar(200) ,taa152 varchar(200) ,taa153 varchar(200) ,taa154 varchar(200),taa155 varchar(200),taa156 varchar(200),taa157 varchar(200),taa158 varchar(200),taa159 varchar(200),taa160 varchar(200),taa161 varchar(200),taa162 varchar(200),taa163 varchar(200),taa164 varchar(200),taa165 varchar(200),taa166 varchar(200),taa167 varchar(200),taa168 varchar(200),taa169 varchar(200),taa170 varchar(200),taa171 varchar(200),taa172 varchar(200),taa173 varchar(200) ,taa174 varchar(200) ,taa175 varchar(200)  ,taa176 varchar(200) ,taa177 varchar(200)  ,taa178 varchar(200) ,taa179 varchar(200) ,taa180 varchar(200) ,taa181 varchar(200) ,taa182 varchar(200)  ,taa183 varchar(200)  ,taa184 varchar(200),taa185 varchar(200),taa186 varchar(200)  ,taa187 varchar(200) ,taa188 varchar(200)  ,taa189 varchar(200)  ,taa190 varchar(200)  ,taa191 varchar(200),taa192 varchar(200) , taa193 varchar(200),taa194 varchar(200),taa195 varchar(200),taa196 varchar(200),taa197 varchar(200),taa198 varchar(200),taa199 varchar(200),taa200 varchar(200), taa201 varchar(200) ,taa202 varchar(200) ,taa203 varchar(200) ,taa204 varchar(200),taa205 varchar(200),taa206 varchar(200),taa207 varchar(200),taa208 varchar(200),taa209 varchar(200),taa210 varchar(200),taa211 varchar(200),taa212 varchar(200),taa213 varchar(200),taa214 varchar(200),taa215 varchar(200),taa216 varchar(200),taa217 varchar(200),taa218 varchar(200),taa219 varchar(200),taa220 varchar(200),taa221 varchar(200),taa222 varchar(200),taa223 varchar(200) ,taa224 varchar(200) ,taa225 varchar(200)  ,taa226 varchar(200) ,taa227 varchar(200)  ,taa228 varchar(200) ,taa229 varchar(200) ,taa230 varchar(200) ,taa231 varchar(200) ,taa232 varchar(200)  ,taa233 varchar(200)  ,taa234 varchar(200),taa235 varchar(200),taa236 varchar(200)  ,taa237 varchar(200) ,taa238 varchar(200)  ,taa239 varchar(200)  ,taa240 varchar(200)  ,taa241 varchar(200),taa242 varchar(200) , taa243 varchar(200),taa244 varchar(200),taa245 varchar(200),taa246 varchar(200),taa247 varchar(200),taa248 varchar(200),taa249 varchar(200),taa250 varchar(200), taa251 varchar(200) ,taa252 varchar(200) ,taa253 varchar(200) ,taa254 varchar(200),taa255 varchar(200),taa256 varchar(200),taa257 varchar(200),taa258 varchar(200),taa259 varchar(200),taa260 varchar(200),taa261 varchar(200),taa262 varchar(200),taa263 varchar(200),taa264 varchar(200),taa265 varchar(200),taa266 varchar(200),taa267 varchar(200),taa268 varchar(200),taa269 varchar(200),taa270 varchar(200),taa271 varchar(200),taa272 varchar(200),taa273 varchar(200) ,taa274 varchar(200) ,taa275 varchar(200)  ,taa276 varchar(200) ,taa277 varchar(200)  ,taa278 varchar(200) ,taa279 varchar(200) ,taa280 varchar(200) ,taa281 varchar(200) ,taa282 varchar(200)  ,taa283 varchar(200)  ,taa284 varchar(200),taa285 varchar(200),taa286 varchar(200)  ,taa287 varchar(200) ,taa288 varchar(200)  ,taa289 varchar(200)  ,taa290 varchar(200)  ,taa291 varchar(200),taa292 varchar(200) , taa293 varchar(200),taa294 varchar(200),taa295 varchar(200),taa296 varchar(200),taa297 varchar(200),taa298 varchar(200),taa299 varchar(200),taa300 varchar(200),taa301 varchar(200),taa302 varchar(200),taa303 varchar(200),taa304 varchar(200),taa305 varchar(200),taa306 varchar(200),taa307 varchar(200),taa308 varchar(200),taa309 varchar(200),taa310 varchar(200),taa311 varchar(200),taa312 varchar(200),taa313 varchar(200),taa314 varchar(200),taa315 varchar(200),taa316 varchar(200),taa317 varchar(200),taa318 varchar(200),taa319 varchar(200),taa320 varchar(200),taa321 varchar(200),taa322 varchar(200),taa323 varchar(200),taa324 varchar(200),taa325 varchar(200),taa326 varchar(200),taa327 varchar(200),taa328 varchar(200),taa329 varchar(200),taa330 varchar(200),taa331 varchar(200),taa332 varchar(200),taa333 varchar(200),taa334 varchar(200),taa335 varchar(200),taa336 varchar(200),taa337 varchar(200),taa338 varchar(200),taa339 varchar(200),taa340 varchar(200),taa341 varchar(200),taa342 varchar(200),taa343 varchar(200),taa344 varchar(200),taa345 varchar(200),taa346 varchar(200),taa347 varchar(200),taa348 varchar(200),taa349 varchar(200),taa350 varchar(200),taa351 varchar(200),taa352 varchar(200),taa353 varchar(200),taa354 varchar(200),taa355 varchar(200),taa356 varchar(200),taa357 varchar(200),taa358 varchar(200),taa359 varchar(200),taa360 varchar(200),taa361 varchar(200),taa362 varchar(200),taa363 varchar(200),taa364 varchar(200),taa365 varchar(200),taa366 varchar(200),taa367 varchar(200),taa368 varchar(200),taa369 varchar(200),taa370 varchar(200),taa371 varchar(200),taa372 varchar(200),taa373 varchar(200) ,taa374 varchar(200) ,taa375 varchar(200)  ,taa376 varchar(200) ,taa377 varchar(200)  ,taa378 varchar(200) ,taa379 varchar(200) ,taa380 varchar(200) ,taa381 varchar(200) ,taa382 varchar(200)  ,taa383 varchar(200)  ,taa384 varchar(200),taa385 varchar(200),taa386 varchar(200)  ,taa387 varchar(200) ,taa388 varchar(200)  ,taa389 varchar(200)  ,taa390 varchar(200)  ,taa391 varchar(200),taa392 varchar(200) , taa393 varchar(200),taa394 varchar(200),taa395 varchar(200),taa396 varchar(200),taa397 varchar(200),taa398 varchar(200),taa399 varchar(200),taa400 varchar(200),taa401 varchar(200),taa402 varchar(200),taa403 varchar(200),taa404 varchar(200),taa405 varchar(200),taa406 varchar(200),taa407 varchar(200),taa408 varchar(200),taa409 varchar(200),taa410 varchar(200),taa411 varchar(200),taa412 varchar(200),taa413 varchar(200),taa414 varchar(200),taa415 varchar(200),taa416 varchar(200),taa417 varchar(200),taa418 varchar(200),taa419 varchar(200),taa420 varchar(200),taa421 varchar(200),taa422 varchar(200),taa423 varchar(200),taa424 varchar(200),taa425 varchar(200),taa426 varchar(200),taa427 varchar(200),taa428 varchar(200),taa429 varchar(200),taa430 varchar(200),taa431 varchar(200),taa432 varchar(200),taa433 varchar(200),taa434 varchar(200),taa435 varchar(200),taa436 varchar(200),taa437 varchar(200),taa438 varchar(200),taa439 varchar(200),taa440 varchar(200))"
            cm.ExecuteNonQuery()
        Catch ex As Exception
            ' A4007 marks a failure in this routine; as elsewhere, the caller is not told whether
            ' the table exists afterwards.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4007")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub



    ''' <summary>
    ''' Lays out hamza1 to hamza50 followed by tba1 to tba50, which gives 100 nullable varchar(1200)
    ''' data columns plus serial, 101 columns in all.
    ''' </summary>
    Public Sub insert_table_pm(ByVal table_name As String)


        ' The same connection pattern applies: oCmd holds a new connection built from CSUD, and cm
        ' shares it.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, hamza1 varchar (1200) , hamza2 varchar (1200), hamza3 varchar (1200) ,hamza4 varchar (1200),hamza5 varchar (1200) ,hamza6 varchar (1200) ,hamza7 varchar (1200),hamza8 varchar (1200) ,hamza9 varchar (1200) ,hamza10 varchar (1200)  ,hamza11 varchar (1200),hamza12 varchar (1200) ,hamza13 varchar (1200) ,hamza14 varchar (1200) ,hamza15 varchar (1200) ,hamza16 varchar (1200),hamza17 varchar (1200),hamza18 varchar (1200) ,hamza19 varchar (1200) ,hamza20 varchar (1200) ,hamza21 varchar (1200) ,hamza22 varchar (1200) ,hamza23 varchar (1200) ,hamza24 varchar (1200) ,hamza25 varchar (1200) ,hamza26 varchar (1200) ,hamza27 varchar (1200) ,hamza28 varchar (1200) ,hamza29 varchar (1200),hamza30 varchar (1200) ,hamza31 varchar (1200) ,hamza32 varchar (1200),hamza33 varchar (1200) ,hamza34 varchar (1200) ,hamza35 varchar (1200) ,hamza36 varchar (1200) ,hamza37 varchar (1200) ,hamza38 varchar (1200) ,hamza39 varchar (1200) ,hamza40 varchar (1200),hamza41 varchar (1200),hamza42 varchar (1200),hamza43 varchar (1200),hamza44 varchar (1200),hamza45 varchar (1200),hamza46 varchar (1200),hamza47 varchar (1200),hamza48 varchar (1200),hamza49 varchar (1200),hamza50 varchar (1200),tba1 varchar (1200),tba2 varchar (1200),tba3 varchar (1200),tba4 varchar (1200),tba5 varchar (1200),tba6 varchar (1200),tba7 varchar (1200),tba8 varchar (1200),tba9 varchar (1200),tba10 varchar (1200),tba11 varchar (1200),tba12 varchar (1200),tba13 varchar (1200),tba14 varchar (1200),tba15 varchar (1200),tba16 varchar (1200),tba17 varchar (1200),tba18 varchar (1200),tba19 varchar (1200),tba20 varchar (1200),tba21 varchar (1200),tba22 varchar (1200),tba23 varchar (1200),tba24 varchar (1200),tba25 varchar (1200),tba26 varchar (1200),tba27 varchar (1200),tba28 varchar (1200),tba29 varchar (1200),tba30 varchar (1200),tba31 varchar (1200),tba32 varchar (1200),tba33 varchar (1200),tba34 varchar (1200),tba35 varchar (1200),tba36 varchar (1200),tba37 varchar (1200),tba38 varchar (1200),tba39 varchar (1200),tba40 varchar (1200),tba41 varchar (1200),tba42 varchar (1200),tba43 varchar (1200),tba44 varchar (1200),tba45 varchar (1200),tba46 varchar (1200),tba47 varchar (1200),tba48 varchar (1200),tba49 varchar (1200),tba50 varchar (1200))"
            cm.ExecuteNonQuery()
        Catch ex As Exception
            ' A2103 identifies this routine when the create fails, for example because the name is
            ' already taken.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2103")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates nine nullable varchar(1200) columns: cname, csymbol, cnumber, unite, unitet, cchek,
    ''' box, curr1 and curr2. Every value, including cnumber and cchek, is stored as text.
    ''' </summary>
    Public Sub insert_table_curr(ByVal table_name As String)


        ' The connection is opened inside Try and closed in Finally, as in the routines above.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,cname varchar (1200),csymbol varchar (1200) ,cnumber varchar (1200), unite varchar (1200) , unitet varchar (1200),cchek varchar (1200) , box varchar (1200),curr1 varchar (1200),curr2 varchar (1200))"
            cm.ExecuteNonQuery()

        Catch ex As Exception
            ' A2147 marks a failure here; the error is not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2147")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same fifty hamza columns as insert_table_pm but only tba1 to tba20, which gives 70
    ''' data columns. A table made here has no tba21 to tba50, so inserts written for the
    ''' insert_table_pm layout that fill those columns would fail on it.
    ''' </summary>
    Public Sub insert_table_Hamzaold(ByVal table_name As String)


        ' The connection handling is identical to the other create routines in this module.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, hamza1 varchar (1200) , hamza2 varchar (1200), hamza3 varchar (1200) ,hamza4 varchar (1200),hamza5 varchar (1200) ,hamza6 varchar (1200) ,hamza7 varchar (1200),hamza8 varchar (1200) ,hamza9 varchar (1200) ,hamza10 varchar (1200)  ,hamza11 varchar (1200),hamza12 varchar (1200) ,hamza13 varchar (1200) ,hamza14 varchar (1200) ,hamza15 varchar (1200) ,hamza16 varchar (1200),hamza17 varchar (1200),hamza18 varchar (1200) ,hamza19 varchar (1200) ,hamza20 varchar (1200) ,hamza21 varchar (1200) ,hamza22 varchar (1200) ,hamza23 varchar (1200) ,hamza24 varchar (1200) ,hamza25 varchar (1200) ,hamza26 varchar (1200) ,hamza27 varchar (1200) ,hamza28 varchar (1200) ,hamza29 varchar (1200),hamza30 varchar (1200) ,hamza31 varchar (1200) ,hamza32 varchar (1200),hamza33 varchar (1200) ,hamza34 varchar (1200) ,hamza35 varchar (1200) ,hamza36 varchar (1200) ,hamza37 varchar (1200) ,hamza38 varchar (1200) ,hamza39 varchar (1200) ,hamza40 varchar (1200),hamza41 varchar (1200),hamza42 varchar (1200),hamza43 varchar (1200),hamza44 varchar (1200),hamza45 varchar (1200),hamza46 varchar (1200),hamza47 varchar (1200),hamza48 varchar (1200),hamza49 varchar (1200),hamza50 varchar (1200),tba1 varchar (1200),tba2 varchar (1200),tba3 varchar (1200),tba4 varchar (1200),tba5 varchar (1200),tba6 varchar (1200),tba7 varchar (1200),tba8 varchar (1200),tba9 varchar (1200),tba10 varchar (1200),tba11 varchar (1200),tba12 varchar (1200),tba13 varchar (1200),tba14 varchar (1200),tba15 varchar (1200),tba16 varchar (1200),tba17 varchar (1200),tba18 varchar (1200),tba19 varchar (1200),tba20 varchar (1200))"
            cm.ExecuteNonQuery()

        Catch ex As Exception
            ' A2108 identifies this routine in the message title.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2108")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates an image column for binary picture data and a txt column of varchar(1200). image is
    ''' the older SQL Server binary type and holds up to 2^31-1 bytes.
    ''' </summary>
    Public Sub insert_table_photo(ByVal table_name As String)


        ' The same oCmd and cm pairing is used, so the Finally block closes the connection that cm
        ' ran on.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, photo image , txt varchar (1200))"
            cm.ExecuteNonQuery()

        Catch ex As Exception
            ' A2105 marks a failed create of a photo table.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2105")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates fifty varchar(1200) columns, taz01 to taz50, of which 19 are not null: taz01 to
    ''' taz03, taz23 to taz33 and taz36 to taz40. An insert that omits any of these fails, while
    ''' taz04 to taz22, taz34, taz35 and taz41 to taz50 may be left null.
    ''' </summary>
    Public Sub insert_table229(ByVal table_name As String)
        ' The connection handling matches the routines above: a new connection from CSUD, opened
        ' inside Try and closed in Finally.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taz01 varchar (1200) not null,taz02 varchar (1200) not null,taz03 varchar (1200) not null,taz04 varchar (1200),taz05 varchar (1200),taz06 varchar (1200),taz07 varchar (1200),taz08 varchar (1200),taz09 varchar (1200),taz10 varchar (1200),taz11 varchar (1200),taz12 varchar (1200),taz13 varchar (1200),taz14 varchar (1200),taz15 varchar (1200),taz16 varchar (1200),taz17 varchar (1200),taz18 varchar (1200),taz19 varchar (1200),taz20 varchar (1200),taz21 varchar (1200),taz22 varchar (1200),taz23 varchar (1200) not null,taz24 varchar (1200) not null,taz25 varchar (1200) not null ,taz26 varchar (1200) not null,taz27 varchar (1200) not null ,taz28 varchar (1200) not null,taz29 varchar (1200) not null,taz30 varchar (1200) not null,taz31 varchar (1200) not null,taz32 varchar (1200) not null ,taz33 varchar (1200) not null ,taz34 varchar (1200),taz35 varchar (1200),taz36 varchar (1200) not null ,taz37 varchar (1200) not null,taz38 varchar (1200) not null ,taz39 varchar (1200) not null ,taz40 varchar (1200) not null ,taz41 varchar (1200),taz42 varchar (1200) , taz43 varchar (1200),taz44 varchar (1200),taz45 varchar (1200),taz46 varchar (1200),taz47 varchar (1200),taz48 varchar (1200),taz49 varchar (1200),taz50 varchar (1200))"
            cm.ExecuteNonQuery()

        Catch ex As Exception
            ' A2151 identifies this routine; as with every create here, the caller gets no error
            ' back.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2151")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

End Module
