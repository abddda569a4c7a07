' Creates SQL Server tables on demand, with one method per table layout and the table name
' supplied by the caller. Each method follows the same path: it builds a fresh SqlConnection from
' CSUD and stores it on the shared oCmd field. It then runs one CREATE TABLE through a second
' command bound to that connection and closes the connection in Finally. Every layout starts with
' an auto-numbered serial primary key, and the other columns are mostly text. Nothing is returned;
' a failure is reported only in a message box whose caption code differs per method, and the
' caller carries on.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Management
Partial Public Class Form132
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the widest layout: serial plus taa01 through taa440, 441 columns in all, with each
    ''' taa column a nullable varchar(1200). No data column is NOT NULL or has a default, so a row
    ''' can be inserted naming only the columns it uses, and the rest read back as NULL.
    ''' </summary>
    Sub insert_table400_s(ByVal table_name As String)
        ' oCmd is reassigned on every call, so whatever command it held before is dropped here.
        ' Code elsewhere in the class that reads oCmd afterwards sees this command and its
        ' connection, which is closed by then.
        oCmd = New SqlClient.SqlCommand
        ' A new connection is made per call from the connection string in CSUD. This line and the
        ' next run before Try, so an exception here, such as one from a malformed connection
        ' string, reaches the caller directly. It is not shown in the message box and does not
        ' reach Finally.
        oCmd.Connection = New SqlConnection(CSUD)
        ' The statement actually executed is cmd, not oCmd. cmd only borrows oCmd's connection,
        ' which is why closing oCmd.Connection in Finally also ends cmd's session.
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            ' Open sits inside Try, so an unreachable server or a refused login is shown in the
            ' message box below rather than thrown to the caller.
            oCmd.Connection.Open()
            With cmd
                ' table_name is spliced into the text exactly as given, so it must already be a
                ' valid table identifier, and any brackets or schema prefix have to be part of the
                ' argument. serial is IDENTITY(1,1): the first row inserted gets 1 and the next
                ' gets 2. Inserts must leave serial out unless IDENTITY_INSERT is switched on for
                ' the table.
                .CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200), taa101 varchar (1200) ,taa102 varchar (1200) ,taa103 varchar (1200) ,taa104 varchar (1200),taa105 varchar (1200),taa106 varchar (1200),taa107 varchar (1200),taa108 varchar (1200),taa109 varchar (1200),taa110 varchar (1200),taa111 varchar (1200),taa112 varchar (1200),taa113 varchar (1200),taa114 varchar (1200),taa115 varchar (1200),taa116 varchar (1200),taa117 varchar (1200),taa118 varchar (1200),taa119 varchar (1200),taa120 varchar (1200),taa121 varchar (1200),taa122 varchar (1200),taa123 varchar (1200) ,taa124 varchar (1200) ,taa125 varchar (1200)  ,taa126 varchar (1200) ,taa127 varchar (1200)  ,taa128 varchar (1200) ,taa129 varchar (1200) ,taa130 varchar (1200) ,taa131 varchar (1200) ,taa132 varchar (1200) ,taa133 varchar (1200) ,taa134 varchar (1200),taa135 varchar (1200),taa136 varchar (1200)  ,taa137 varchar (1200) ,taa138 varchar (1200)  ,taa139 varchar (1200)  ,taa140 varchar (1200)  ,taa141 varchar (1200),taa142 varchar (1200) , taa143 varchar (1200),taa144 varchar (1200),taa145 varchar (1200),taa146 varchar (1200),taa147 varchar (1200),taa148 varchar (1200),taa149 varchar (1200),taa150 varchar (1200), taa151 varchar (1200) ,taa152 varchar (1200) ,taa153 varchar (1200) ,taa154 varchar (1200),taa155 varchar (1200),taa156 varchar (1200),taa157 varchar (1200),taa158 varchar (1200),taa159 varchar (1200),taa160 varchar (1200),taa161 varchar (1200),taa162 varchar (1200),taa163 varchar (1200),taa164 varchar (1200),taa165 varchar (1200),taa166 varchar (1200),taa167 varchar (1200),taa168 varchar (1200),taa169 varchar (1200),taa170 varchar (1200),taa171 varchar (1200),taa172 varchar (1200),taa173 varchar (1200) ,taa174 varchar (1200) ,taa175 varchar (1200)  ,taa176 varchar (1200) ,taa177 varchar (1200)  ,taa178 varchar (1200) ,taa179 varchar (1200) ,taa180 varchar (1200) ,taa181 varchar (1200) ,taa182 varchar (1200)  ,taa183 varchar (1200)  ,taa184 varchar (1200),taa185 varchar (1200),taa186 varchar (1200)  ,taa187 varchar (1200) ,taa188 varchar (1200)  ,taa189 varchar (1200)  ,taa190 varchar (1200)  ,taa191 varchar (1200),taa192 varchar (1200) , taa193 varchar (1200),taa194 varchar (1200),taa195 varchar (1200),taa196 varchar (1200),taa197 varchar (1200),taa198 varchar (1200),taa199 varchar (1200),taa200 varchar (1200), taa201 varchar (1200) ,taa202 varchar (1200) ,taa203 varchar (1200) ,taa204 varchar (1200),taa205 varchar (1200),taa206 varchar (1200),taa207 varchar (1200),taa208 varchar (1200),taa209 varchar (1200),taa210 varchar (1200),taa211 varchar (1200),taa212 varchar (1200),taa213 varchar (1200),taa214 varchar (1200),taa215 varchar (1200),taa216 varchar (1200),taa217 varchar (1200),taa218 varchar (1200),taa219 varchar (1200),taa220 varchar (1200),taa221 varchar (1200),taa222 varchar (1200),taa223 varchar (1200) ,taa224 varchar (1200) ,taa225 varchar (1200)  ,taa226 varchar (1200) ,taa227 varchar (1200)  ,taa228 varchar (1200) ,taa229 varchar (1200) ,taa230 varchar (1200) ,taa231 varchar (1200) ,taa232 varchar (1200)  ,taa233 varchar (1200)  ,taa234 varchar (1200),taa235 varchar (1200),taa236 varchar (1200)  ,taa237 varchar (1200) ,taa238 varchar (1200)  ,taa239 varchar (1200)  ,taa240 varchar (1200)  ,taa241 varchar (1200),taa242 varchar (1200) , taa243 varchar (1200),taa244 varchar (1200),taa245 varchar (1200),taa246 varchar (1200),taa247 varchar (1200),taa248 varchar (1200),taa249 varchar (1200),taa250 varchar (1200), taa251 varchar (1200) ,taa252 varchar (1200) ,taa253 varchar (1200) ,taa254 varchar (1200),taa255 varchar (1200),taa256 varchar (1200),taa257 varchar (1200),taa258 varchar (1200),taa259 varchar (1200),taa260 varchar (1200),taa261 varchar (1200),taa262 varchar (1200),taa263 varchar (1200),taa264 varchar (1200),taa265 varchar (1200),taa266 varchar (1200),taa267 varchar (1200),taa268 varchar (1200),taa269 varchar (1200),taa270 varchar (1200),taa271 varchar (1200),taa272 varchar (1200),taa273 varchar (1200) ,taa274 varchar (1200) ,taa275 varchar (1200)  ,taa276 varchar (1200) ,taa277 varchar (1200)  ,taa278 varchar (1200) ,taa279 varchar (1200) ,taa280 varchar (1200) ,taa281 varchar (1200) ,taa282 varchar (1200)  ,taa283 varchar (1200)  ,taa284 varchar (1200),taa285 varchar (1200),taa286 varchar (1200)  ,taa287 varchar (1200) ,taa288 varchar (1200)  ,taa289 varchar (1200)  ,taa290 varchar (1200)  ,taa291 varchar (1200),taa292 varchar (1200) , taa293 varchar (1200),taa294 varchar (1200),taa295 varchar (1200),taa296 varchar (1200),taa297 varchar (1200),taa298 varchar (1200),taa299 varchar (1200),taa300 varchar (1200),taa301 varchar (1200),taa302 varchar (1200),taa303 varchar (1200),taa304 varchar (1200),taa305 varchar (1200),taa306 varchar (1200),taa307 varchar (1200),taa308 varchar (1200),taa309 varchar (1200),taa310 varchar (1200),taa311 varchar (1200),taa312 varchar (1200),taa313 varchar (1200),taa314 varchar (1200),taa315 varchar (1200),taa316 varchar (1200),taa317 varchar (1200),taa318 varchar (1200),taa319 varchar (1200),taa320 varchar (1200),taa321 varchar (1200),taa322 varchar (1200),taa323 varchar (1200),taa324 varchar (1200),taa325 varchar (1200),taa326 varchar (1200),taa327 varchar (1200),taa328 varchar (1200),taa329 varchar (1200),taa330 varchar (1200),taa331 varchar (1200),taa332 varchar (1200),taa333 varchar (1200),taa334 varchar (1200),taa335 varchar (1200),taa336 varchar (1200),taa337 varchar (1200),taa338 varchar (1200),taa339 varchar (1200),taa340 varchar (1200),taa341 varchar (1200),taa342 varchar (1200),taa343 varchar (1200),taa344 varchar (1200),taa345 varchar (1200),taa346 varchar (1200),taa347 varchar (1200),taa348 varchar (1200),taa349 varchar (1200),taa350 varchar (1200),taa351 varchar (1200),taa352 varchar (1200),taa353 varchar (1200),taa354 varchar (1200),taa355 varchar (1200),taa356 varchar (1200),taa357 varchar (1200),taa358 varchar (1200),taa359 varchar (1200),taa360 varchar (1200),taa361 varchar (1200),taa362 varchar (1200),taa363 varchar (1200),taa364 varchar (1200),taa365 varchar (1200),taa366 varchar (1200),taa367 varchar (1200),taa368 varchar (1200),taa369 varchar (1200),taa370 varchar (1200),taa371 varchar (1200),taa372 varchar (1200),taa373 varchar (1200) ,taa374 varchar (1200) ,taa375 varchar (1200)  ,taa376 varchar (1200) ,taa377 varchar (1200)  ,taa378 varchar (1200) ,taa379 varchar (1200) ,taa380 varchar (1200) ,taa381 varchar (1200) ,taa382 varchar (1200)  ,taa383 varchar (1200)  ,taa384 varchar (1200),taa385 varchar (1200),taa386 varchar (1200)  ,taa387 varchar (1200) ,taa388 varchar (1200)  ,taa389 varchar (1200)  ,taa390 varchar (1200)  ,taa391 varchar (1200),taa392 varchar (1200) , taa393 varchar (1200),taa394 varchar (1200),taa395 varchar (1200),taa396 varchar (1200),taa397 varchar (1200),taa398 varchar (1200),taa399 varchar (1200),taa400 varchar (1200),taa401 varchar (1200),taa402 varchar (1200),taa403 varchar (1200),taa404 varchar (1200),taa405 varchar (1200),taa406 varchar (1200),taa407 varchar (1200),taa408 varchar (1200),taa409 varchar (1200),taa410 varchar (1200),taa411 varchar (1200),taa412 varchar (1200),taa413 varchar (1200),taa414 varchar (1200),taa415 varchar (1200),taa416 varchar (1200),taa417 varchar (1200),taa418 varchar (1200),taa419 varchar (1200),taa420 varchar (1200),taa421 varchar (1200),taa422 varchar (1200),taa423 varchar (1200),taa424 varchar (1200),taa425 varchar (1200),taa426 varchar (1200),taa427 varchar (1200),taa428 varchar (1200),taa429 varchar (1200),taa430 varchar (1200),taa431 varchar (1200),taa432 varchar (1200),taa433 varchar (1200),taa434 varchar (1200),taa435 varchar (1200),taa436 varchar (1200),taa437 varchar (1200),taa438 varchar (1200),taa439 varchar (1200),taa440 varchar (1200))"
                ' For DDL, ExecuteNonQuery returns -1, and the value is discarded. If a table of
                ' that name already exists, SQL Server raises an error here, the existing table is
                ' left as it was, and control passes to Catch.
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            ' The error is displayed and then swallowed, so the method returns normally whether or
            ' not the table was created. A caller that needs to know must check the database
            ' itself. The caption code tells the user which layout failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2691")
        Finally
            ' Close runs on success and on failure alike. Calling Close on a SqlConnection that
            ' never opened does nothing, so a failed Open does not raise a second error here.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Smallest taa layout: serial plus five nullable varchar(1200) columns, taa01 to taa05, six
    ''' columns in all. It uses the same open, execute, close sequence as the 440-column version.
    ''' </summary>
    Sub insert_tablecomcar(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            With cmd
                ' The column names match the first five of insert_table400_s, so an insert that
                ' writes only taa01 to taa05 works against a table from either method.
                .CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200))"
                .ExecuteNonQuery()

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2278")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Twelve-column taa variant: taa01 through taa12 plus serial, 13 columns in all. Connection
    ''' handling is the same as in the other methods, including the replacement of oCmd.
    ''' </summary>
    Sub insert_tablecomaka(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            With cmd
                ' None of taa01 to taa12 is declared NOT NULL. For example, a row inserted with
                ' only taa01 set stores NULL in the other eleven.
                .CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200))"
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2291")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' 210-column taa variant: taa01 through taa210 plus serial, 211 columns in all. Its column
    ''' list is the first 210 names of insert_table400_s, in the same order and with the same type.
    ''' A query that names only these columns therefore runs against a table from either method.
    ''' </summary>
    Sub insert_table_aka(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            With cmd
                .CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200), taa101 varchar (1200) ,taa102 varchar (1200) ,taa103 varchar (1200) ,taa104 varchar (1200),taa105 varchar (1200),taa106 varchar (1200),taa107 varchar (1200),taa108 varchar (1200),taa109 varchar (1200),taa110 varchar (1200),taa111 varchar (1200),taa112 varchar (1200),taa113 varchar (1200),taa114 varchar (1200),taa115 varchar (1200),taa116 varchar (1200),taa117 varchar (1200),taa118 varchar (1200),taa119 varchar (1200),taa120 varchar (1200),taa121 varchar (1200),taa122 varchar (1200),taa123 varchar (1200) ,taa124 varchar (1200) ,taa125 varchar (1200)  ,taa126 varchar (1200) ,taa127 varchar (1200)  ,taa128 varchar (1200) ,taa129 varchar (1200) ,taa130 varchar (1200) ,taa131 varchar (1200) ,taa132 varchar (1200)  ,taa133 varchar (1200)  ,taa134 varchar (1200),taa135 varchar (1200),taa136 varchar (1200)  ,taa137 varchar (1200) ,taa138 varchar (1200)  ,taa139 varchar (1200)  ,taa140 varchar (1200)  ,taa141 varchar (1200),taa142 varchar (1200) , taa143 varchar (1200),taa144 varchar (1200),taa145 varchar (1200),taa146 varchar (1200),taa147 varchar (1200),taa148 varchar (1200),taa149 varchar (1200),taa150 varchar (1200), taa151 varchar (1200) ,taa152 varchar (1200) ,taa153 varchar (1200) ,taa154 varchar (1200),taa155 varchar (1200),taa156 varchar (1200),taa157 varchar (1200),taa158 varchar (1200),taa159 varchar (1200),taa160 varchar (1200),taa161 varchar (1200),taa162 varchar (1200),taa163 varchar (1200),taa164 varchar (1200),taa165 varchar (1200),taa166 varchar (1200),taa167 varchar (1200),taa168 varchar (1200),taa169 varchar (1200),taa170 varchar (1200),taa171 varchar (1200),taa172 varchar (1200),taa173 varchar (1200) ,taa174 varchar (1200) ,taa175 varchar (1200)  ,taa176 varchar (1200) ,taa177 varchar (1200)  ,taa178 varchar (1200) ,taa179 varchar (1200) ,taa180 varchar (1200) ,taa181 varchar (1200) ,taa182 varchar (1200)  ,taa183 varchar (1200)  ,taa184 varchar (1200),taa185 varchar (1200),taa186 varchar (1200)  ,taa187 varchar (1200) ,taa188 varchar (1200)  ,taa189 varchar (1200)  ,taa190 varchar (1200)  ,taa191 varchar (1200),taa192 varchar (1200) , taa193 varchar (1200),taa194 varchar (1200),taa195 varchar (1200),taa196 varchar (1200),taa197 varchar (1200),taa198 varchar (1200),taa199 varchar (1200),taa200 varchar (1200),taa201 varchar (1200),taa202 varchar (1200),taa203 varchar (1200),taa204 varchar (1200),taa205 varchar (1200),taa206 varchar (1200),taa207 varchar (1200),taa208 varchar (1200),taa209 varchar (1200),taa210 varchar (1200))"
                .ExecuteNonQuery()

            End With
        Catch ex As Exception
            ' A failure here is displayed and swallowed as in the other methods, under this
            ' method's own caption code.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2276")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a named-column layout of 102 columns: serial, 51 descriptive columns from mnumber to
    ''' note, and trem1 through trem50. Unlike the taa layouts, it requires data on insert. Seven
    ''' columns are NOT NULL with no default, so an insert that leaves out any of them fails.
    ''' </summary>
    Sub insert_table6(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            With cmd
                ' The NOT NULL columns are mnumber, mname, mcom, mfraction, flength, mchek and
                ' unite1; every other column accepts NULL. trem3 is the only int column, so a
                ' value written there must convert to an integer: '12' is accepted and 'abc' is
                ' rejected. The conk, grok and sailk names repeat in six numbered groups, 18
                ' columns in all.
                .CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,mnumber varchar (1200) not null, mname varchar (1200) not null, mprime varchar (1200), mcom varchar (1200) not null, mfraction varchar (1200) not null, flength varchar (1200) not null, mchek varchar (1200) not null, unite1 varchar (1200) not null, unite2 varchar (1200), sub1 varchar (1200), unite3 varchar (1200), sub2 varchar (1200), pricing varchar (1200), pro_kind varchar (1200), pro1 varchar (1200), pro2 varchar (1200), pro3 varchar (1200), pro4 varchar (1200), pro5 varchar (1200), pro6 varchar (1200) ,use_kind varchar (1200) ,conk1 varchar (1200) ,grok1 varchar (1200) ,sailk1 varchar (1200) ,conk2 varchar (1200) ,grok2 varchar (1200) ,sailk2 varchar (1200) ,conk3 varchar (1200) ,grok3 varchar (1200) ,sailk3 varchar (1200) ,conk4 varchar (1200) ,grok4 varchar (1200) ,sailk4 varchar (1200) ,conk5 varchar (1200) ,grok5 varchar (1200) ,sailk5 varchar (1200) ,conk6 varchar (1200) ,grok6 varchar (1200) ,sailk6 varchar (1200) ,ulimit varchar (1200) ,llimit varchar (1200) ,discount varchar (1200) ,last_mer varchar (1200) ,cos_num varchar (1200) ,photo varchar (1200) ,mod varchar (1200) ,size varchar (1200), color varchar (1200), from_in varchar (1200), shr varchar (1200), note varchar (1200),trem1 varchar (1200),trem2 varchar (1200),trem3 int,trem4 varchar (1200),trem5 varchar (1200),trem6 varchar (1200),trem7 varchar (1200),trem8 varchar (1200),trem9 varchar (1200),trem10 varchar (1200),trem11 varchar (1200),trem12 varchar (1200),trem13 varchar (1200),trem14 varchar (1200),trem15 varchar (1200),trem16 varchar (1200),trem17 varchar (1200),trem18 varchar (1200),trem19 varchar (1200),trem20 varchar (1200),trem21 varchar (1200),trem22 varchar (1200),trem23 varchar (1200),trem24 varchar (1200),trem25 varchar (1200),trem26 varchar (1200),trem27 varchar (1200),trem28 varchar (1200),trem29 varchar (1200),trem30 varchar (1200),trem31 varchar (1200),trem32 varchar (1200),trem33 varchar (1200),trem34 varchar (1200),trem35 varchar (1200),trem36 varchar (1200),trem37 varchar (1200),trem38 varchar (1200),trem39 varchar (1200),trem40 varchar (1200),trem41 varchar (1200),trem42 varchar (1200),trem43 varchar (1200),trem44 varchar (1200),trem45 varchar (1200),trem46 varchar (1200),trem47 varchar (1200),trem48 varchar (1200),trem49 varchar (1200),trem50 varchar (1200))"
                .ExecuteNonQuery()

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1201")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Eight-column layout: serial plus unumber, uname and uname1 to uname5, all nullable
    ''' varchar(MAX). These columns are not capped at 1200 bytes like the other layouts.
    ''' </summary>
    Sub insert_table7(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            With cmd
                ' Nothing in the statement makes unumber unique or required. Two rows may carry
                ' the same unumber or none at all, and only serial tells them apart.
                .CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,unumber varchar(MAX), uname varchar(MAX), uname1 varchar(MAX), uname2 varchar(MAX), uname3 varchar(MAX), uname4 varchar(MAX), uname5 varchar(MAX))"
                .ExecuteNonQuery()

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1202")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Four-column layout: serial plus material, c_amount and ppu, all nullable varchar(MAX),
    ''' created through the same connection sequence as the others.
    ''' </summary>
    Sub insert_table9(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            With cmd
                ' c_amount and ppu are stored as text, so the database does no numeric checking,
                ' and '5' and 'five' are both accepted. Any arithmetic on these values has to
                ' convert them when they are read back.
                .CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, material varchar(MAX),c_amount varchar(MAX),ppu varchar(MAX))"
                .ExecuteNonQuery()

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1204")
        Finally
            ' Closing in Finally means no connection stays open between calls; the next call to
            ' any of these methods opens a fresh one from CSUD.
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
