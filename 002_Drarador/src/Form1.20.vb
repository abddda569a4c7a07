' Creates SQL Server tables under a name the caller passes in, with one method for each fixed
' column layout. Every method runs the same steps: it replaces the form's shared oCmd with a new
' command bound to a fresh connection built from CSUD, builds a second command, sql_1, on that
' same connection, opens it, runs a single CREATE TABLE statement and closes the connection in
' Finally. Each layout begins with an auto-numbered serial primary key, followed by text columns
' that differ in count, names and widths. None of the methods returns a value. Any failure,
' including a table that already exists, is reported only through a message box whose title
' carries a code for that method, so the caller carries on either way.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.Management
Imports System.Diagnostics.Process
Imports AxSHDocVw
Imports System.Drawing.Drawing2D
Imports System.Data.SqlTypes
Imports System.Math
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.FileIO
Imports DevComponents
Imports DevComponents.DotNetBar.Rendering
Imports Microsoft.Reporting.WinForms
Imports DevComponents.DotNetBar
Imports AForge
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Net.Mail.MailAddress
Imports System.Net.Mime.MediaTypeNames
Imports System.Windows
Imports System.Security.Cryptography.X509Certificates
Imports System.Deployment
Imports System.Deployment.Application
Imports Microsoft.Reporting.WinForms.ReportParameter
Imports System.Net.WebRequestMethods
Imports ZXing

Partial Public Class Form1
    Inherits Form
    ''' <summary>
    ''' Builds the widest fixed-width layout: serial plus taa01 through taa440, each varchar(200),
    ''' for 441 columns in all. The statement declares 440 data columns, not the 400 the method name
    ''' suggests, so a caller that addresses columns by index must allow for taa401 to taa440. The
    ''' total stays under SQL Server's limit of 1024 columns per table.
    ''' </summary>
    Public Sub insert_table400_s(table_name As String)
        ' oCmd is a form-level field, so this assignment discards whatever command other code left
        ' there. After the method returns, oCmd still refers to this command and its connection,
        ' which is closed by then.
        oCmd = New SqlClient.SqlCommand
        ' Each call builds its own connection from CSUD, so nothing here depends on an earlier
        ' connection being open or still usable.
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' sql_1 is the command that actually runs. It shares oCmd's connection object, which is
        ' why closing oCmd.Connection in Finally also releases the connection sql_1 used. Its text
        ' starts empty and is set inside Try.
        Dim sql_1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            ' Opening inside Try means a failure to reach the server is caught and shown like any
            ' other error instead of propagating to the caller.
            oCmd.Connection.Open()
            ' The table name is joined straight into the statement, so it must already be a valid
            ' identifier; an empty name yields "create table (" and fails with a syntax error that
            ' the Catch below displays. Identity (1,1) makes the server number rows 1, 2, 3 and
            ' onward, so an insert must either omit serial or name its columns. Names taa01 to
            ' taa09 are zero-padded but taa10 onward are not, so an index is formatted as at least
            ' two digits: 7 becomes taa07, 12 becomes taa12, 150 becomes taa150.
            sql_1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar(200) ,taa02 varchar(200) ,taa03 varchar(200) ,taa04 varchar(200),taa05 varchar(200),taa06 varchar(200),taa07 varchar(200),taa08 varchar(200),taa09 varchar(200),taa10 varchar(200),taa11 varchar(200),taa12 varchar(200),taa13 varchar(200),taa14 varchar(200),taa15 varchar(200),taa16 varchar(200),taa17 varchar(200),taa18 varchar(200),taa19 varchar(200),taa20 varchar(200),taa21 varchar(200),taa22 varchar(200),taa23 varchar(200) ,taa24 varchar(200) ,taa25 varchar(200)  ,taa26 varchar(200) ,taa27 varchar(200)  ,taa28 varchar(200) ,taa29 varchar(200) ,taa30 varchar(200) ,taa31 varchar(200) ,taa32 varchar(200)  ,taa33 varchar(200)  ,taa34 varchar(200),taa35 varchar(200),taa36 varchar(200)  ,taa37 varchar(200) ,taa38 varchar(200)  ,taa39 varchar(200)  ,taa40 varchar(200)  ,taa41 varchar(200),taa42 varchar(200) , taa43 varchar(200),taa44 varchar(200),taa45 varchar(200),taa46 varchar(200),taa47 varchar(200),taa48 varchar(200),taa49 varchar(200),taa50 varchar(200), taa51 varchar(200) ,taa52 varchar(200) ,taa53 varchar(200) ,taa54 varchar(200),taa55 varchar(200),taa56 varchar(200),taa57 varchar(200),taa58 varchar(200),taa59 varchar(200),taa60 varchar(200),taa61 varchar(200),taa62 varchar(200),taa63 varchar(200),taa64 varchar(200),taa65 varchar(200),taa66 varchar(200),taa67 varchar(200),taa68 varchar(200),taa69 varchar(200),taa70 varchar(200),taa71 varchar(200),taa72 varchar(200),taa73 varchar(200) ,taa74 varchar(200) ,taa75 varchar(200)  ,taa76 varchar(200) ,taa77 varchar(200)  ,taa78 varchar(200) ,taa79 varchar(200) ,taa80 varchar(200) ,taa81 varchar(200) ,taa82 varchar(200)  ,taa83 varchar(200)  ,taa84 varchar(200),taa85 varchar(200),taa86 varchar(200)  ,taa87 varchar(200) ,taa88 varchar(200)  ,taa89 varchar(200)  ,taa90 varchar(200)  ,taa91 varchar(200),taa92 varchar(200) , taa93 varchar(200),taa94 varchar(200),taa95 varchar(200),taa96 varchar(200),taa97 varchar(200),taa98 varchar(200),taa99 varchar(200),taa100 varchar(200), taa101 varchar(200) ,taa102 varchar(200) ,taa103 varchar(200) ,taa104 varchar(200),taa105 varchar(200),taa106 varchar(200),taa107 varchar(200),taa108 varchar(200),taa109 varchar(200),taa110 varchar(200),taa111 varchar(200),taa112 varchar(200),taa113 varchar(200),taa114 varchar(200),taa115 varchar(200),taa116 varchar(200),taa117 varchar(200),taa118 varchar(200),taa119 varchar(200),taa120 varchar(200),taa121 varchar(200),taa122 varchar(200),taa123 varchar(200) ,taa124 varchar(200) ,taa125 varchar(200)  ,taa126 varchar(200) ,taa127 varchar(200)  ,taa128 varchar(200) ,taa129 varchar(200) ,taa130 varchar(200) ,taa131 varchar(200) ,taa132 varchar(200) ,taa133 varchar(200) ,taa134 varchar(200),taa135 varchar(200),taa136 varchar(200)  ,taa137 varchar(200) ,taa138 varchar(200)  ,taa139 varchar(200)  ,taa140 varchar(200)  ,taa141 varchar(200),taa142 varchar(200) , taa143 varchar(200),taa144 varchar(200),taa145 varchar(200),taa146 varchar(200),taa147 varchar(200),taa148 varchar(200),taa149 varchar(200),taa150 varchar(200), taa151 varchar(200) ,taa152 varchar(200) ,taa153 varchar(200) ,taa154 varchar(200),taa155 varchar(200),taa156 varchar(200),taa157 varchar(200),taa158 varchar(200),taa159 varchar(200),taa160 varchar(200),taa161 varchar(200),taa162 varchar(200),taa163 varchar(200),taa164 varchar(200),taa165 varchar(200),taa166 varchar(200),taa167 varchar(200),taa168 varchar(200),taa169 varchar(200),taa170 varchar(200),taa171 varchar(200),taa172 varchar(200),taa173 varchar(200) ,taa174 varchar(200) ,taa175 varchar(200)  ,taa176 varchar(200) ,taa177 varchar(200)  ,taa178 varchar(200) ,taa179 varchar(200) ,taa180 varchar(200) ,taa181 varchar(200) ,taa182 varchar(200)  ,taa183 varchar(200)  ,taa184 varchar(200),taa185 varchar(200),taa186 varchar(200)  ,taa187 varchar(200) ,taa188 varchar(200)  ,taa189 varchar(200)  ,taa190 varchar(200)  ,taa191 varchar(200),taa192 varchar(200) , taa193 varchar(200),taa194 varchar(200),taa195 varchar(200),taa196 varchar(200),taa197 varchar(200),taa198 varchar(200),taa199 varchar(200),taa200 varchar(200), taa201 varchar(200) ,taa202 varchar(200) ,taa203 varchar(200) ,taa204 varchar(200),taa205 varchar(200),taa206 varchar(200),taa207 varchar(200),taa208 varchar(200),taa209 varchar(200),taa210 varchar(200),taa211 varchar(200),taa212 varchar(200),taa213 varchar(200),taa214 varchar(200),taa215 varchar(200),taa216 varchar(200),taa217 varchar(200),taa218 varchar(200),taa219 varchar(200),taa220 varchar(200),taa221 varchar(200),taa222 varchar(200),taa223 varchar(200) ,taa224 varchar(200) ,taa225 varchar(200)  ,taa226 varchar(200) ,taa227 varchar(200)  ,taa228 varchar(200) ,taa229 varchar(200) ,taa230 varchar(200) ,taa231 varchar(200) ,taa232 varchar(200)  ,taa233 varchar(200)  ,taa234 varchar(200),taa235 varchar(200),taa236 varchar(200)  ,taa237 varchar(200) ,taa238 varchar(200)  ,taa239 varchar(200)  ,taa240 varchar(200)  ,taa241 varchar(200),taa242 varchar(200) , taa243 varchar(200),taa244 varchar(200),taa245 varchar(200),taa246 varchar(200),taa247 varchar(200),taa248 varchar(200),taa249 varchar(200),taa250 varchar(200), taa251 varchar(200) ,taa252 varchar(200) ,taa253 varchar(200) ,taa254 varchar(200),taa255 varchar(200),taa256 varchar(200),taa257 varchar(200),taa258 varchar(200),taa259 varchar(200),taa260 varchar(200),taa261 varchar(200),taa262 varchar(200),taa263 varchar(200),taa264 varchar(200),taa265 varchar(200),taa266 varchar(200),taa267 varchar(200),taa268 varchar(200),taa269 varchar(200),taa270 varchar(200),taa271 varchar(200),taa272 varchar(200),taa273 varchar(200) ,taa274 varchar(200) ,taa275 varchar(200)  ,taa276 varchar(200) ,taa277 varchar(200)  ,taa278 varchar(200) ,taa279 varchar(200) ,taa280 varchar(200) ,taa281 varchar(200) ,taa282 varchar(200)  ,taa283 varchar(200)  ,taa284 varchar(200),taa285 varchar(200),taa286 varchar(200)  ,taa287 varchar(200) ,taa288 varchar(200)  ,taa289 varchar(200)  ,taa290 varchar(200)  ,taa291 varchar(200),taa292 varchar(200) , taa293 varchar(200),taa294 varchar(200),taa295 varchar(200),taa296 varchar(200),taa297 varchar(200),taa298 varchar(200),taa299 varchar(200),taa300 varchar(200),taa301 varchar(200),taa302 varchar(200),taa303 varchar(200),taa304 varchar(200),taa305 varchar(200),taa306 varchar(200),taa307 varchar(200),taa308 varchar(200),taa309 varchar(200),taa310 varchar(200),taa311 varchar(200),taa312 varchar(200),taa313 varchar(200),taa314 varchar(200),taa315 varchar(200),taa316 varchar(200),taa317 varchar(200),taa318 varchar(200),taa319 varchar(200),taa320 varchar(200),taa321 varchar(200),taa322 varchar(200),taa323 varchar(200),taa324 varchar(200),taa325 varchar(200),taa326 varchar(200),taa327 varchar(200),taa328 varchar(200),taa329 varchar(200),taa330 varchar(200),taa331 varchar(200),taa332 varchar(200),taa333 varchar(200),taa334 varchar(200),taa335 varchar(200),taa336 varchar(200),taa337 varchar(200),taa338 varchar(200),taa339 varchar(200),taa340 varchar(200),taa341 varchar(200),taa342 varchar(200),taa343 varchar(200),taa344 varchar(200),taa345 varchar(200),taa346 varchar(200),taa347 varchar(200),taa348 varchar(200),taa349 varchar(200),taa350 varchar(200),taa351 varchar(200),taa352 varchar(200),taa353 varchar(200),taa354 varchar(200),taa355 varchar(200),taa356 varchar(200),taa357 varchar(200),taa358 varchar(200),taa359 varchar(200),taa360 varchar(200),taa361 varchar(200),taa362 varchar(200),taa363 varchar(200),taa364 varchar(200),taa365 varchar(200),taa366 varchar(200),taa367 varchar(200),taa368 varchar(200),taa369 varchar(200),taa370 varchar(200),taa371 varchar(200),taa372 varchar(200),taa373 varchar(200) ,taa374 varchar(200) ,taa375 varchar(200)  ,taa376 varchar(200) ,taa377 varchar(200)  ,taa378 varchar(200) ,taa379 varchar(200) ,taa380 varchar(200) ,taa381 varchar(200) ,taa382 varchar(200)  ,taa383 varchar(200)  ,taa384 varchar(200),taa385 varchar(200),taa386 varchar(200)  ,taa387 varchar(200) ,taa388 varchar(200)  ,taa389 varchar(200)  ,taa390 varchar(200)  ,taa391 varchar(200),taa392 varchar(200) , taa393 varchar(200),taa394 varchar(200),taa395 varchar(200),taa396 varchar(200),taa397 varchar(200),taa398 varchar(200),taa399 varchar(200),taa400 varchar(200),taa401 varchar(200),taa402 varchar(200),taa403 varchar(200),taa404 varchar(200),taa405 varchar(200),taa406 varchar(200),taa407 varchar(200),taa408 varchar(200),taa409 varchar(200),taa410 varchar(200),taa411 varchar(200),taa412 varchar(200),taa413 varchar(200),taa414 varchar(200),taa415 varchar(200),taa416 varchar(200),taa417 varchar(200),taa418 varchar(200),taa419 varchar(200),taa420 varchar(200),taa421 varchar(200),taa422 varchar(200),taa423 varchar(200),taa424 varchar(200),taa425 varchar(200),taa426 varchar(200),taa427 varchar(200),taa428 varchar(200),taa429 varchar(200),taa430 varchar(200),taa431 varchar(200),taa432 varchar(200),taa433 varchar(200),taa434 varchar(200),taa435 varchar(200),taa436 varchar(200),taa437 varchar(200),taa438 varchar(200),taa439 varchar(200),taa440 varchar(200))"
            ' For a CREATE TABLE statement ExecuteNonQuery returns -1, and that value is
            ' discarded. If a table with this name already exists, the server raises an error here
            ' and nothing is created or altered.
            sql_1.ExecuteNonQuery()

        Catch ex As Exception
            ' The error text is shown and then swallowed, so the method returns normally and the
            ' caller cannot tell a failed creation from a successful one. The code in the title
            ' tells which of these builders failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2691")
        Finally
            ' Runs on both the success and failure paths. Closing a connection that never opened,
            ' as happens when Open threw, does nothing, so this cleanup does not raise a second
            ' error in that case.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the smallest layout: serial plus five columns, taa01 to taa05, each varchar(1200).
    ''' These names match the first five columns of the wider taa tables, but the widths differ. A
    ''' value copied from the varchar(200) table always fits here, while a value copied the other
    ''' way can be longer than 200 characters.
    ''' </summary>
    Public Sub insert_tablecomcar(table_name As String)
        ' Same shared-field replacement as in the other builders, so oCmd ends up pointing at this
        ' method's closed connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sql_1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Five columns of at most 1200 bytes each give a row at most 6000 bytes of text plus
            ' the 4-byte serial, which stays within SQL Server's 8060-byte in-row size.
            sql_1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200))"
            sql_1.ExecuteNonQuery()

        Catch ex As Exception
            ' Failure here is reported and swallowed the same way, marked with this layout's own
            ' code.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2278")
        Finally
            ' Closes the connection whether or not the CREATE succeeded, leaving no open
            ' connection behind in oCmd.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same construction as the five-column builder, widened to twelve columns, taa01 to taa12,
    ''' each varchar(1200).
    ''' </summary>
    Public Sub insert_tablecomaka(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sql_1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Twelve columns of 1200 bytes allow up to 12 × 1200 = 14,400 bytes of text per row.
            ' The zero-padded naming still applies, so the ninth column is taa09 and the tenth is
            ' taa10.
            sql_1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200))"
            sql_1.ExecuteNonQuery()

        Catch ex As Exception
            ' Reported and swallowed like the others, so a caller that goes on to insert into this
            ' table sees a separate error if creation had failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2291")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Declares 210 data columns, taa01 to taa210, each varchar(1200), for 211 columns with serial.
    ''' It has no access modifier, and a Sub in a Visual Basic class without one is Public, so it is
    ''' as reachable as the builders above.
    ''' </summary>
    Sub insert_table_aka(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sql_1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Uses the same naming pattern as the other taa tables, so taa05 exists but taa5 does
            ' not; a loop writing values formats index 5 as taa05 and index 210 as taa210. A row
            ' whose columns are all filled could hold 210 × 1200 = 252,000 bytes of text.
            sql_1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200), taa101 varchar (1200) ,taa102 varchar (1200) ,taa103 varchar (1200) ,taa104 varchar (1200),taa105 varchar (1200),taa106 varchar (1200),taa107 varchar (1200),taa108 varchar (1200),taa109 varchar (1200),taa110 varchar (1200),taa111 varchar (1200),taa112 varchar (1200),taa113 varchar (1200),taa114 varchar (1200),taa115 varchar (1200),taa116 varchar (1200),taa117 varchar (1200),taa118 varchar (1200),taa119 varchar (1200),taa120 varchar (1200),taa121 varchar (1200),taa122 varchar (1200),taa123 varchar (1200) ,taa124 varchar (1200) ,taa125 varchar (1200)  ,taa126 varchar (1200) ,taa127 varchar (1200)  ,taa128 varchar (1200) ,taa129 varchar (1200) ,taa130 varchar (1200) ,taa131 varchar (1200) ,taa132 varchar (1200)  ,taa133 varchar (1200)  ,taa134 varchar (1200),taa135 varchar (1200),taa136 varchar (1200)  ,taa137 varchar (1200) ,taa138 varchar (1200)  ,taa139 varchar (1200)  ,taa140 varchar (1200)  ,taa141 varchar (1200),taa142 varchar (1200) , taa143 varchar (1200),taa144 varchar (1200),taa145 varchar (1200),taa146 varchar (1200),taa147 varchar (1200),taa148 varchar (1200),taa149 varchar (1200),taa150 varchar (1200), taa151 varchar (1200) ,taa152 varchar (1200) ,taa153 varchar (1200) ,taa154 varchar (1200),taa155 varchar (1200),taa156 varchar (1200),taa157 varchar (1200),taa158 varchar (1200),taa159 varchar (1200),taa160 varchar (1200),taa161 varchar (1200),taa162 varchar (1200),taa163 varchar (1200),taa164 varchar (1200),taa165 varchar (1200),taa166 varchar (1200),taa167 varchar (1200),taa168 varchar (1200),taa169 varchar (1200),taa170 varchar (1200),taa171 varchar (1200),taa172 varchar (1200),taa173 varchar (1200) ,taa174 varchar (1200) ,taa175 varchar (1200)  ,taa176 varchar (1200) ,taa177 varchar (1200)  ,taa178 varchar (1200) ,taa179 varchar (1200) ,taa180 varchar (1200) ,taa181 varchar (1200) ,taa182 varchar (1200)  ,taa183 varchar (1200)  ,taa184 varchar (1200),taa185 varchar (1200),taa186 varchar (1200)  ,taa187 varchar (1200) ,taa188 varchar (1200)  ,taa189 varchar (1200)  ,taa190 varchar (1200)  ,taa191 varchar (1200),taa192 varchar (1200) , taa193 varchar (1200),taa194 varchar (1200),taa195 varchar (1200),taa196 varchar (1200),taa197 varchar (1200),taa198 varchar (1200),taa199 varchar (1200),taa200 varchar (1200),taa201 varchar (1200),taa202 varchar (1200),taa203 varchar (1200),taa204 varchar (1200),taa205 varchar (1200),taa206 varchar (1200),taa207 varchar (1200),taa208 varchar (1200),taa209 varchar (1200),taa210 varchar (1200))"
            sql_1.ExecuteNonQuery()

        Catch ex As Exception
            ' The error is shown and the method still returns normally.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2276")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a layout of named columns rather than numbered ones. It has a group of identity and
    ''' unit fields, six repeated conk/grok/sailk triples numbered 1 to 6, limit, discount and
    ''' descriptive fields, then spare columns trem1 to trem100.
    ''' </summary>
    Sub insert_table6(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sql_1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Seven columns are declared not null: mnumber, mname, mcom, mfraction, flength, mchek
            ' and unite1. Every INSERT must supply non-null values for all seven, or the server
            ' rejects the row. trem3 is the only int column, so text that does not convert to an
            ' integer fails there. trem71 to trem90 are capped at 50 characters, trem91 to trem100
            ' at 300, and the rest at 1000. Unlike the taa tables, trem names are not zero-padded,
            ' so the first one is trem1, not trem01.
            sql_1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,mnumber varchar (1000) not null, mname varchar (1000) not null, mprime varchar (1000), mcom varchar (1000) not null, mfraction varchar (1000) not null, flength varchar (1000) not null, mchek varchar (1000) not null, unite1 varchar (1000) not null, unite2 varchar (1000), sub1 varchar (1000), unite3 varchar (1000), sub2 varchar (1000), pricing varchar (1000), pro_kind varchar (1000), pro1 varchar (1000), pro2 varchar (1000), pro3 varchar (1000), pro4 varchar (1000), pro5 varchar (1000), pro6 varchar (1000) ,use_kind varchar (1000) ,conk1 varchar (1000) ,grok1 varchar (1000) ,sailk1 varchar (1000) ,conk2 varchar (1000) ,grok2 varchar (1000) ,sailk2 varchar (1000) ,conk3 varchar (1000) ,grok3 varchar (1000) ,sailk3 varchar (1000) ,conk4 varchar (1000) ,grok4 varchar (1000) ,sailk4 varchar (1000) ,conk5 varchar (1000) ,grok5 varchar (1000) ,sailk5 varchar (1000) ,conk6 varchar (1000) ,grok6 varchar (1000) ,sailk6 varchar (1000) ,ulimit varchar (1000) ,llimit varchar (1000) ,discount varchar (1000) ,last_mer varchar (1000) ,cos_num varchar (1000) ,photo varchar (1000) ,mod varchar (1000) ,size varchar (1000), color varchar (1000), from_in varchar (1000), shr varchar (1000), note varchar (1000),trem1 varchar (1000),trem2 varchar (1000),trem3 int,trem4 varchar (1000),trem5 varchar (1000),trem6 varchar (1000),trem7 varchar (1000),trem8 varchar (1000),trem9 varchar (1000),trem10 varchar (1000),trem11 varchar (1000),trem12 varchar (1000),trem13 varchar (1000),trem14 varchar (1000),trem15 varchar (1000),trem16 varchar (1000),trem17 varchar (1000),trem18 varchar (1000),trem19 varchar (1000),trem20 varchar (1000),trem21 varchar (1000),trem22 varchar (1000),trem23 varchar (1000),trem24 varchar (1000),trem25 varchar (1000),trem26 varchar (1000),trem27 varchar (1000),trem28 varchar (1000),trem29 varchar (1000),trem30 varchar (1000),trem31 varchar (1000),trem32 varchar (1000),trem33 varchar (1000),trem34 varchar (1000),trem35 varchar (1000),trem36 varchar (1000),trem37 varchar (1000),trem38 varchar (1000),trem39 varchar (1000),trem40 varchar (1000),trem41 varchar (1000),trem42 varchar (1000),trem43 varchar (1000),trem44 varchar (1000),trem45 varchar (1000),trem46 varchar (1000),trem47 varchar (1000),trem48 varchar (1000),trem49 varchar (1000),trem50 varchar (1000),trem51 varchar (1000),trem52 varchar (1000),trem53 varchar (1000),trem54 varchar (1000),trem55 varchar (1000),trem56 varchar (1000),trem57 varchar (1000),trem58 varchar (1000),trem59 varchar (1000),trem60 varchar (1000),trem61 varchar (1000),trem62 varchar (1000),trem63 varchar (1000),trem64 varchar (1000),trem65 varchar (1000),trem66 varchar (1000),trem67 varchar (1000),trem68 varchar (1000),trem69 varchar (1000),trem70 varchar (1000),trem71 varchar (50),trem72 varchar (50),trem73 varchar (50),trem74 varchar (50),trem75 varchar (50),trem76 varchar (50),trem77 varchar (50),trem78 varchar (50),trem79 varchar (50),trem80 varchar (50),trem81 varchar (50),trem82 varchar (50),trem83 varchar (50),trem84 varchar (50),trem85 varchar (50),trem86 varchar (50),trem87 varchar (50),trem88 varchar (50),trem89 varchar (50),trem90 varchar (50),trem91 varchar (300),trem92 varchar (300),trem93 varchar (300),trem94 varchar (300),trem95 varchar (300),trem96 varchar (300),trem97 varchar (300),trem98 varchar (300),trem99 varchar (300),trem100 varchar (300))"
            ' Runs the statement. If a table with this name already exists, the error goes to the
            ' Catch below and the existing table is left as it was.
            sql_1.ExecuteNonQuery()

        Catch ex As Exception
            ' Reported under this layout's code. Because the failure is swallowed, later inserts
            ' that rely on the not-null columns are the first place a missing table shows up.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1201")
        Finally
            ' Releases the connection on every path, as in the other builders.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a table with an int unumber and six varchar(MAX) text columns, uname through uname5,
    ''' after the serial key.
    ''' </summary>
    Sub insert_table7(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sql_1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' varchar(MAX) removes the fixed width used by the other layouts, so a value is
            ' refused for length only above the 2 GB large-object ceiling. unumber is nullable and
            ' has no uniqueness constraint, so two rows can carry the same number, or none at all,
            ' and only serial tells them apart.
            sql_1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,unumber int, uname varchar(MAX), uname1 varchar(MAX), uname2 varchar(MAX), uname3 varchar(MAX), uname4 varchar(MAX), uname5 varchar(MAX))"
            ' Executes the CREATE. The only outcome the caller can observe is a message box, and
            ' only when this step or Open fails.
            sql_1.ExecuteNonQuery()

        Catch ex As Exception
            ' Reported under this layout's own code and swallowed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1202")
        Finally
            ' Closes the shared connection before the method returns.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a three-column table after serial: material, c_amount and ppu, all varchar(MAX).
    ''' </summary>
    Sub insert_table9(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sql_1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' c_amount and ppu are stored as text, so the server does no numeric checking on
            ' insert, and any sum or numeric ordering needs an explicit conversion. As text, "10"
            ' sorts before "9" because the comparison looks at the first character.
            sql_1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, material varchar(MAX),c_amount varchar(MAX),ppu varchar(MAX))"
            ' A failure here, such as an existing table of the same name, goes to the Catch and
            ' creates nothing.
            sql_1.ExecuteNonQuery()

        Catch ex As Exception
            ' Shown with this layout's code; the caller is not told whether the table exists
            ' afterward.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1204")
        Finally
            ' Releases the connection on every path, as in the other builders.
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
