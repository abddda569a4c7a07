' Creates SQL Server tables with fixed column layouts under a name chosen by the caller, one
' public Sub per layout. Every Sub follows the same sequence. It replaces the module-level oCmd
' with a fresh command bound to a new SqlConnection built from the shared connection string CSUD,
' then builds a second command hh on that same connection. It then opens the connection, runs a
' single CREATE TABLE statement and closes the connection in Finally. Each table starts with an
' identity primary key named serial, and the name is wrapped in square brackets with any closing
' bracket doubled. Errors are shown to the user in a message box rather than returned, so callers
' cannot tell whether the table was created.
Imports System.Data.SqlClient
Imports System.Management
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic.CallType
Imports System.Security.Cryptography
Partial Module Module3

    'a2313
    Public Sub insert_table_aka(table_name As String)
        ' Builds the 210-column text table: serial plus taa01 through taa210, each varchar(1200)
        ' and nullable, so a row can be inserted with only some columns filled. The shared oCmd is
        ' overwritten here, so any code that reads oCmd after this call gets this command and its
        ' connection, which is closed by then.
        oCmd = New SqlCommand
        ' Constructing the connection sits outside the Try, so an exception raised while building
        ' it from CSUD reaches the caller instead of the message box, and the Finally block does
        ' not run for it.
        oCmd.Connection = New SqlConnection(CSUD)
        ' hh carries the SQL, while oCmd only owns the connection. hh borrows oCmd.Connection, so
        ' closing that connection in Finally also ends hh's use of it.
        Dim hh As New SqlCommand("", oCmd.Connection)
        Try
            ' Opening inside the Try means an unreachable server or a rejected login is reported
            ' through the message box below, and the Finally still runs. Close on a connection
            ' that never opened does nothing.
            oCmd.Connection.Open()
            ' The name is inserted as a bracket-delimited identifier, and Replace doubles every
            ' "]" so the name cannot close the bracket early. For table_name "stock]2" the
            ' statement begins create table [stock]]2], which SQL Server reads as the single name
            ' stock]2. Only the name varies; the column list is fixed text split over several
            ' concatenated string lines. Identity (1,1) makes serial start at 1 and grow by 1 for
            ' each inserted row, and as primary key it is unique and not null.
            hh.CommandText = "create table [" & Replace(table_name, "]", "]]") & "](serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), " _
                                      & "taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200), " _
                                      & "taa101 varchar (1200) ,taa102 varchar (1200) ,taa103 varchar (1200) ,taa104 varchar (1200),taa105 varchar (1200),taa106 varchar (1200),taa107 varchar (1200),taa108 varchar (1200),taa109 varchar (1200),taa110 varchar (1200),taa111 varchar (1200),taa112 varchar (1200),taa113 varchar (1200),taa114 varchar (1200),taa115 varchar (1200),taa116 varchar (1200),taa117 varchar (1200),taa118 varchar (1200),taa119 varchar (1200),taa120 varchar (1200),taa121 varchar (1200),taa122 varchar (1200),taa123 varchar (1200) ,taa124 varchar (1200) ,taa125 varchar (1200)  ,taa126 varchar (1200) ,taa127 varchar (1200)  ,taa128 varchar (1200) ,taa129 varchar (1200) ,taa130 varchar (1200) ,taa131 varchar (1200) ,taa132 varchar (1200)  ,taa133 varchar (1200)  ,taa134 varchar (1200),taa135 varchar (1200),taa136 varchar (1200)  ,taa137 varchar (1200) ,taa138 varchar (1200)  ,taa139 varchar (1200)  ,taa140 varchar (1200)  ,taa141 varchar (1200),taa142 varchar (1200) , taa143 varchar (1200),taa144 varchar (1200),taa145 varchar (1200),taa146 varchar (1200),taa147 varchar (1200),taa148 varchar (1200),taa149 varchar (1200),taa150 varchar (1200), " _
                                      & "taa151 varchar (1200) ,taa152 varchar (1200) ,taa153 varchar (1200) ,taa154 varchar (1200),taa155 varchar (1200),taa156 varchar (1200),taa157 varchar (1200),taa158 varchar (1200),taa159 varchar (1200),taa160 varchar (1200),taa161 varchar (1200),taa162 varchar (1200),taa163 varchar (1200),taa164 varchar (1200),taa165 varchar (1200),taa166 varchar (1200),taa167 varchar (1200),taa168 varchar (1200),taa169 varchar (1200),taa170 varchar (1200),taa171 varchar (1200),taa172 varchar (1200),taa173 varchar (1200) ,taa174 varchar (1200) ,taa175 varchar (1200)  ,taa176 varchar (1200) ,taa177 varchar (1200)  ,taa178 varchar (1200) ,taa179 varchar (1200) ,taa180 varchar (1200) ,taa181 varchar (1200) ,taa182 varchar (1200)  ,taa183 varchar (1200)  ,taa184 varchar (1200),taa185 varchar (1200),taa186 varchar (1200)  ,taa187 varchar (1200) ,taa188 varchar (1200)  ,taa189 varchar (1200)  ,taa190 varchar (1200)  ,taa191 varchar (1200),taa192 varchar (1200) , " _
                                      & "taa193 varchar (1200),taa194 varchar (1200),taa195 varchar (1200),taa196 varchar (1200),taa197 varchar (1200),taa198 varchar (1200),taa199 varchar (1200),taa200 varchar (1200),taa201 varchar (1200),taa202 varchar (1200),taa203 varchar (1200),taa204 varchar (1200),taa205 varchar (1200),taa206 varchar (1200),taa207 varchar (1200),taa208 varchar (1200),taa209 varchar (1200),taa210 varchar (1200))"


            ' ExecuteNonQuery runs the DDL. If a table with this name already exists, SQL Server
            ' raises an error here and the existing table is left unchanged, and control passes to
            ' the Catch below.
            hh.ExecuteNonQuery()

        Catch ex As Exception
            ' The caption tag A2313 matches the tag in the comment above the method, which shows
            ' which of the near-identical Subs failed. After the box is dismissed the Sub returns
            ' normally, with no sign of failure to its caller.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2313")
        Finally

            ' Closing in Finally releases the connection after success and after every caught
            ' error alike.
            oCmd.Connection.Close()
        End Try
    End Sub


    'a2317
    Public Sub insert_table_phcar(table_name As String)
        ' Creates the photo table: serial, an image column named photo for binary data, and two
        ' nullable varchar(1200) text columns, txt and txtx. Connection handling and error
        ' reporting are the same as in insert_table_aka.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim hh As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' This layout is identical to the one insert_table_phaka creates, and the two Subs
            ' differ only in the caption tag shown on error. A change to one layout therefore does
            ' not carry over to the other; both strings must be edited to keep them alike.
            hh.CommandText = "create table [" & Replace(table_name, "]", "]]") & "](serial int not null Identity (1,1) primary key, photo image , txt varchar (1200), txtx varchar (1200))"
            hh.ExecuteNonQuery()

        Catch ex As Exception
            ' Tag A2317 identifies this Sub in the error box, matching the comment above the
            ' method.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2317")
        Finally

            oCmd.Connection.Close()
        End Try
    End Sub


    'a2318
    Public Sub insert_table_phaka(table_name As String)
        ' Creates the same photo-table layout as insert_table_phcar, with its own caption tag,
        ' A2318.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim hh As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The bracket escaping here is the same as in every other Sub, so a name such as "a]b"
            ' becomes [a]]b].
            hh.CommandText = "create table [" & Replace(table_name, "]", "]]") & "](serial int not null Identity (1,1) primary key, photo image , txt varchar (1200), txtx varchar (1200))"
            hh.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2318")
        Finally

            oCmd.Connection.Close()
        End Try
    End Sub


    'a2337
    Public Sub insert_table233(table_name As String)
        ' Creates a table of named varchar(350) columns followed by bon1 through bon20. Unlike the
        ' taa layouts, every column here is capped at 350 characters, so longer values are
        ' rejected by SQL Server on insert.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim hh As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' acount, declaration, dedate and bkind are declared not null, so any insert into the
            ' resulting table must supply them or SQL Server rejects the row. debt, credit, the
            ' other named columns and all of bon1 through bon20 may be left empty. dedate is
            ' stored as text, so sorting or comparing it follows string order, not date order.
            hh.CommandText = "create table [" & Replace(table_name, "]", "]]") & "](serial int not null Identity (1,1) primary key,debt varchar (350),credit varchar (350),acount varchar (350) not null,declaration varchar (350) not null,dedate varchar (350) not null,bnumber varchar (350),bkind varchar (350) not null,bnote varchar (350),gacount varchar (350),bal1 varchar (350),bal2 varchar (350),bname varchar (350),brank varchar (350),carde varchar (350),orderz varchar (350), bon1  varchar (350), bon2  varchar (350), bon3  varchar (350), bon4  varchar (350), bon5  varchar (350), bon6  varchar (350), bon7  varchar (350), bon8  varchar (350), bon9  varchar (350), bon10  varchar (350), bon11  varchar (350), bon12  varchar (350), bon13  varchar (350), bon14  varchar (350), bon15  varchar (350), bon16  varchar (350), bon17  varchar (350), bon18  varchar (350), bon19  varchar (350), bon20  varchar (350) )"
            hh.ExecuteNonQuery()

        Catch ex As Exception
            ' Tag A2337 matches the comment above this Sub, which sits out of numeric order
            ' between a2318 and a2319.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2337")
        Finally

            oCmd.Connection.Close()
        End Try
    End Sub

    'a2319

    Public Sub insert_table231(table_name As String)
        ' Creates a 50-column text table, taa01 through taa50 at varchar(1200), in which some
        ' columns are required. The tag comment above reads a2319, and it matches the caption used
        ' below.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim hh As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The required (not null) columns are taa01 to taa03, taa23 to taa33 and taa36 to
            ' taa40. taa04 to taa22, taa34, taa35 and taa41 to taa50 accept null. An insert that
            ' omits any of those nineteen required columns fails, so code writing to this table
            ' must fill every one of them.
            hh.CommandText = "create table [" & Replace(table_name, "]", "]]") & "](serial int not null Identity (1,1) primary key, taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            hh.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2319")
        Finally

            oCmd.Connection.Close()
        End Try
    End Sub


    'a2723
    Public Sub insert_table400(table_name As String)
        ' Creates the widest layout: serial plus taa01 through taa400, all nullable varchar(1200).
        ' That gives 401 columns, which stays under SQL Server's limit of 1024 columns for an
        ' ordinary table.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim hh As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The column list is split into several string fragments joined with & and line
            ' continuations. Each fragment except the last must end with a comma and a space so
            ' the joined text stays one valid comma-separated list, and the final fragment closes
            ' the parenthesis. To add a column, insert it before that closing parenthesis with a
            ' separating comma.
            hh.CommandText = "create table [" & Replace(table_name, "]", "]]") & "](serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), " _
                                      & "taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200), " _
                                      & "taa101 varchar (1200) ,taa102 varchar (1200) ,taa103 varchar (1200) ,taa104 varchar (1200),taa105 varchar (1200),taa106 varchar (1200),taa107 varchar (1200),taa108 varchar (1200),taa109 varchar (1200),taa110 varchar (1200),taa111 varchar (1200),taa112 varchar (1200),taa113 varchar (1200),taa114 varchar (1200),taa115 varchar (1200),taa116 varchar (1200),taa117 varchar (1200),taa118 varchar (1200),taa119 varchar (1200),taa120 varchar (1200),taa121 varchar (1200),taa122 varchar (1200),taa123 varchar (1200) ,taa124 varchar (1200) ,taa125 varchar (1200)  ,taa126 varchar (1200) ,taa127 varchar (1200)  ,taa128 varchar (1200) ,taa129 varchar (1200) ,taa130 varchar (1200) ,taa131 varchar (1200) ,taa132 varchar (1200) ,taa133 varchar (1200) ,taa134 varchar (1200),taa135 varchar (1200),taa136 varchar (1200)  ,taa137 varchar (1200) ,taa138 varchar (1200)  ,taa139 varchar (1200)  ,taa140 varchar (1200)  ,taa141 varchar (1200),taa142 varchar (1200) , taa143 varchar (1200),taa144 varchar (1200),taa145 varchar (1200),taa146 varchar (1200),taa147 varchar (1200),taa148 varchar (1200),taa149 varchar (1200),taa150 varchar (1200), " _
                                      & "taa151 varchar (1200) ,taa152 varchar (1200) ,taa153 varchar (1200) ,taa154 varchar (1200),taa155 varchar (1200),taa156 varchar (1200),taa157 varchar (1200),taa158 varchar (1200),taa159 varchar (1200),taa160 varchar (1200),taa161 varchar (1200),taa162 varchar (1200),taa163 varchar (1200),taa164 varchar (1200),taa165 varchar (1200),taa166 varchar (1200),taa167 varchar (1200),taa168 varchar (1200),taa169 varchar (1200),taa170 varchar (1200),taa171 varchar (1200),taa172 varchar (1200),taa173 varchar (1200) ,taa174 varchar (1200) ,taa175 varchar (1200)  ,taa176 varchar (1200) ,taa177 varchar (1200)  ,taa178 varchar (1200) ,taa179 varchar (1200) ,taa180 varchar (1200) ,taa181 varchar (1200) ,taa182 varchar (1200)  ,taa183 varchar (1200)  ,taa184 varchar (1200),taa185 varchar (1200),taa186 varchar (1200)  ,taa187 varchar (1200) ,taa188 varchar (1200)  ,taa189 varchar (1200)  ,taa190 varchar (1200)  ,taa191 varchar (1200),taa192 varchar (1200) , " _
                                      & "taa193 varchar (1200),taa194 varchar (1200),taa195 varchar (1200),taa196 varchar (1200),taa197 varchar (1200),taa198 varchar (1200),taa199 varchar (1200),taa200 varchar (1200), " _
                                      & "taa201 varchar (1200) ,taa202 varchar (1200) ,taa203 varchar (1200) ,taa204 varchar (1200),taa205 varchar (1200),taa206 varchar (1200),taa207 varchar (1200),taa208 varchar (1200),taa209 varchar (1200),taa210 varchar (1200),taa211 varchar (1200),taa212 varchar (1200),taa213 varchar (1200),taa214 varchar (1200),taa215 varchar (1200),taa216 varchar (1200),taa217 varchar (1200),taa218 varchar (1200),taa219 varchar (1200),taa220 varchar (1200),taa221 varchar (1200),taa222 varchar (1200),taa223 varchar (1200) ,taa224 varchar (1200) ,taa225 varchar (1200)  ,taa226 varchar (1200) ,taa227 varchar (1200)  ,taa228 varchar (1200) ,taa229 varchar (1200) ,taa230 varchar (1200) ,taa231 varchar (1200) ,taa232 varchar (1200)  ,taa233 varchar (1200)  ,taa234 varchar (1200),taa235 varchar (1200),taa236 varchar (1200)  ,taa237 varchar (1200) ,taa238 varchar (1200)  ,taa239 varchar (1200)  ,taa240 varchar (1200)  ,taa241 varchar (1200),taa242 varchar (1200) , " _
                                      & "taa243 varchar (1200),taa244 varchar (1200),taa245 varchar (1200),taa246 varchar (1200),taa247 varchar (1200),taa248 varchar (1200),taa249 varchar (1200),taa250 varchar (1200), " _
                                      & "taa251 varchar (1200) ,taa252 varchar (1200) ,taa253 varchar (1200) ,taa254 varchar (1200),taa255 varchar (1200),taa256 varchar (1200),taa257 varchar (1200),taa258 varchar (1200),taa259 varchar (1200),taa260 varchar (1200),taa261 varchar (1200),taa262 varchar (1200),taa263 varchar (1200),taa264 varchar (1200),taa265 varchar (1200),taa266 varchar (1200),taa267 varchar (1200),taa268 varchar (1200),taa269 varchar (1200),taa270 varchar (1200),taa271 varchar (1200),taa272 varchar (1200),taa273 varchar (1200) ,taa274 varchar (1200) ,taa275 varchar (1200)  ,taa276 varchar (1200) ,taa277 varchar (1200)  ,taa278 varchar (1200) ,taa279 varchar (1200) ,taa280 varchar (1200) ,taa281 varchar (1200) ,taa282 varchar (1200)  ,taa283 varchar (1200)  ,taa284 varchar (1200),taa285 varchar (1200),taa286 varchar (1200)  ,taa287 varchar (1200) ,taa288 varchar (1200)  ,taa289 varchar (1200)  ,taa290 varchar (1200)  ,taa291 varchar (1200),taa292 varchar (1200) , " _
                                      & "taa293 varchar (1200),taa294 varchar (1200),taa295 varchar (1200),taa296 varchar (1200),taa297 varchar (1200),taa298 varchar (1200),taa299 varchar (1200),taa300 varchar (1200),taa301 varchar (1200),taa302 varchar (1200),taa303 varchar (1200),taa304 varchar (1200),taa305 varchar (1200),taa306 varchar (1200),taa307 varchar (1200),taa308 varchar (1200),taa309 varchar (1200),taa310 varchar (1200),taa311 varchar (1200),taa312 varchar (1200),taa313 varchar (1200),taa314 varchar (1200),taa315 varchar (1200),taa316 varchar (1200),taa317 varchar (1200),taa318 varchar (1200),taa319 varchar (1200),taa320 varchar (1200),taa321 varchar (1200),taa322 varchar (1200),taa323 varchar (1200),taa324 varchar (1200),taa325 varchar (1200),taa326 varchar (1200),taa327 varchar (1200),taa328 varchar (1200),taa329 varchar (1200),taa330 varchar (1200),taa331 varchar (1200),taa332 varchar (1200),taa333 varchar (1200),taa334 varchar (1200),taa335 varchar (1200),taa336 varchar (1200),taa337 varchar (1200),taa338 varchar (1200),taa339 varchar (1200),taa340 varchar (1200),taa341 varchar (1200),taa342 varchar (1200),taa343 varchar (1200),taa344 varchar (1200),taa345 varchar (1200),taa346 varchar (1200),taa347 varchar (1200),taa348 varchar (1200),taa349 varchar (1200),taa350 varchar (1200),taa351 varchar (1200),taa352 varchar (1200),taa353 varchar (1200),taa354 varchar (1200),taa355 varchar (1200),taa356 varchar (1200),taa357 varchar (1200),taa358 varchar (1200),taa359 varchar (1200),taa360 varchar (1200),taa361 varchar (1200),taa362 varchar (1200),taa363 varchar (1200),taa364 varchar (1200),taa365 varchar (1200),taa366 varchar (1200),taa367 varchar (1200),taa368 varchar (1200),taa369 varchar (1200),taa370 varchar (1200),taa371 varchar (1200),taa372 varchar (1200),taa373 varchar (1200) ,taa374 varchar (1200) ,taa375 varchar (1200)  ,taa376 varchar (1200) ,taa377 varchar (1200)  ,taa378 varchar (1200) ,taa379 varchar (1200) ,taa380 varchar (1200) ,taa381 varchar (1200) ,taa382 varchar (1200)  ,taa383 varchar (1200)  ,taa384 varchar (1200),taa385 varchar (1200),taa386 varchar (1200)  ,taa387 varchar (1200) ,taa388 varchar (1200)  ,taa389 varchar (1200)  ,taa390 varchar (1200)  ,taa391 varchar (1200),taa392 varchar (1200) , " _
                                      & "taa393 varchar (1200),taa394 varchar (1200),taa395 varchar (1200),taa396 varchar (1200),taa397 varchar (1200),taa398 varchar (1200),taa399 varchar (1200),taa400 varchar (1200))"
            ' One round trip creates the whole table. A single CREATE TABLE either succeeds or
            ' fails as a whole, so an error such as a name that is already in use leaves no partly
            ' built table behind.
            hh.ExecuteNonQuery()

        Catch ex As Exception
            ' Tag A2723 identifies this Sub in the error box.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2723")
        Finally

            oCmd.Connection.Close()
        End Try
    End Sub

    'a2525
    Public Sub insert_tablecomakam(table_name As String)
        ' Creates a small text table, serial plus taa01 through taa12, all nullable varchar(1200),
        ' using the same open, execute and close steps as the other Subs.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim hh As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Only taa01 to taa12 follow serial here, so code that reads or writes taa13 or higher
            ' on a table made by this Sub gets a column-not-found error from SQL Server.
            hh.CommandText = "create table [" & Replace(table_name, "]", "]]") & "](serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200))"
            hh.ExecuteNonQuery()

        Catch ex As Exception
            ' Tag A2525 matches the comment above the method.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2525")
        Finally

            ' Close runs whether or not the CREATE succeeded. oCmd keeps pointing at this closed
            ' connection until something assigns oCmd again.
            oCmd.Connection.Close()
        End Try
    End Sub


End Module
