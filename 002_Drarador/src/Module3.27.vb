' Creates SQL Server tables on demand, with one public Sub per table layout and the table name
' supplied by the caller. Every Sub takes the same steps. It replaces oCmd with a fresh SqlCommand
' whose connection is built from CSUD, and creates a second command, com, on that same connection.
' It then opens the connection, runs a CREATE TABLE statement made by joining table_name to a
' fixed column list, and closes the connection in Finally. Every layout starts with an
' auto-numbered serial primary key, followed by varchar(1200) text columns or an image column.
' Errors are shown in a message box and not rethrown, so callers carry on whether or not the table
' was created.
Imports System.Data.SqlClient
Partial Module Module3

#Region "insert tables"
    ''' <summary>
    ''' Builds a 51-column layout: serial plus taa01 to taa50. Nineteen of these columns are
    ''' declared not null: taa01 to taa03, taa23 to taa33 and taa36 to taa40. Inserts must supply
    ''' all nineteen or SQL Server rejects the row.
    ''' </summary>
    Public Sub insert_table230(ByVal table_name As String)
        ' oCmd is not declared locally, so each call replaces the command object that other code
        ' reaches through that name. Here it only carries the connection; the statement runs
        ' through com.
        oCmd = New SqlCommand
        ' The SqlConnection is constructed before Try, so a malformed CSUD connection string
        ' throws from the constructor straight to the caller instead of reaching the message box
        ' below.
        oCmd.Connection = New SqlConnection(CSUD)
        ' com shares oCmd's connection object, which is why opening and closing oCmd.Connection
        ' also governs the connection com executes on.
        Dim com As New SqlCommand("", oCmd.Connection)
        Try
            ' If Open fails, for example because the server is unreachable or the login is
            ' refused, control passes to Catch and then Finally. Calling Close on a connection
            ' that never opened is harmless in SqlClient.
            oCmd.Connection.Open()
            ' table_name is pasted into the statement verbatim, so it must already be a valid SQL
            ' Server identifier, bracketed if it contains spaces or is a reserved word. If a table
            ' of that name already exists, the statement raises an error and the existing table is
            ' left untouched. Identity (1,1) numbers rows 1, 2, 3 and so on; if row 2 is deleted,
            ' that number is not reused.
            com.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))")
            ' For a CREATE TABLE statement, ExecuteNonQuery returns -1 rather than a row count, so
            ' its result is ignored.
            com.ExecuteNonQuery()
        Catch ex As Exception
            ' The exception is shown and swallowed, and the Sub returns nothing, so a caller
            ' cannot tell from the call alone whether the table now exists. Each method uses its
            ' own caption text, which identifies the layout that failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2170")
        Finally
            ' Runs on success and on failure alike, so no call leaves its connection open. When
            ' pooling is enabled in CSUD, the physical connection goes back to the pool.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates the smallest picture table: serial plus one nullable image column, so a row can be
    ''' inserted before any picture bytes are available.
    ''' </summary>
    Public Sub insert_photop1(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim com As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' image is SQL Server's older variable-length binary type and holds up to 2^31-1 bytes
            ' per value.
            com.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, photo image)")
            com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5180")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Picture table with a nullable txt text column beside the image. Apart from whitespace, its
    ''' statement matches insert_photo_r, so both produce the same table shape.
    ''' </summary>
    Public Sub insert_photo2(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim com As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            com.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, photo image, txt varchar (1200))")
            com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5183")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a 102-column layout: serial plus 101 named text columns. Seven of them are required:
    ''' mnumber, mname, mcom, mfraction, flength, mchek and unite1. The optional columns include six
    ''' numbered conk/grok/sailk triples and trem1 to trem50.
    ''' </summary>
    Public Sub insert_table6r(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim com As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Unlike the picture tables, photo here is varchar(1200) and holds text, not image
            ' bytes. Under the default ANSI_WARNINGS setting, inserting a value longer than 1200
            ' characters into any of these columns fails with a truncation error rather than being
            ' cut short.
            com.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key,mnumber varchar (1200) not null, mname varchar (1200) not null, mprime varchar (1200), mcom varchar (1200) not null, mfraction varchar (1200) not null, flength varchar (1200) not null, mchek varchar (1200) not null, unite1 varchar (1200) not null, unite2 varchar (1200), sub1 varchar (1200), unite3 varchar (1200), sub2 varchar (1200), pricing varchar (1200), pro_kind varchar (1200), pro1 varchar (1200), pro2 varchar (1200), pro3 varchar (1200), pro4 varchar (1200), pro5 varchar (1200), pro6 varchar (1200) ,use_kind varchar (1200) ,conk1 varchar (1200) ,grok1 varchar (1200) ,sailk1 varchar (1200) ,conk2 varchar (1200) ,grok2 varchar (1200) ,sailk2 varchar (1200) ,conk3 varchar (1200) ,grok3 varchar (1200) ,sailk3 varchar (1200) ,conk4 varchar (1200) ,grok4 varchar (1200) ,sailk4 varchar (1200) ,conk5 varchar (1200) ,grok5 varchar (1200) ,sailk5 varchar (1200) ,conk6 varchar (1200) ,grok6 varchar (1200) ,sailk6 varchar (1200) ,ulimit varchar (1200) ,llimit varchar (1200) ,discount varchar (1200) ,last_mer varchar (1200) ,cos_num varchar (1200) ,photo varchar (1200) ,mod varchar (1200) ,size varchar (1200), color varchar (1200), from_in varchar (1200), shr varchar (1200), note varchar (1200),trem1 varchar (1200),trem2 varchar (1200),trem3 varchar (1200),trem4 varchar (1200),trem5 varchar (1200),trem6 varchar (1200),trem7 varchar (1200),trem8 varchar (1200),trem9 varchar (1200),trem10 varchar (1200),trem11 varchar (1200),trem12 varchar (1200),trem13 varchar (1200),trem14 varchar (1200),trem15 varchar (1200),trem16 varchar (1200),trem17 varchar (1200),trem18 varchar (1200),trem19 varchar (1200),trem20 varchar (1200),trem21 varchar (1200),trem22 varchar (1200),trem23 varchar (1200),trem24 varchar (1200),trem25 varchar (1200),trem26 varchar (1200),trem27 varchar (1200),trem28 varchar (1200),trem29 varchar (1200),trem30 varchar (1200),trem31 varchar (1200),trem32 varchar (1200),trem33 varchar (1200),trem34 varchar (1200),trem35 varchar (1200),trem36 varchar (1200),trem37 varchar (1200),trem38 varchar (1200),trem39 varchar (1200),trem40 varchar (1200),trem41 varchar (1200),trem42 varchar (1200),trem43 varchar (1200),trem44 varchar (1200),trem45 varchar (1200),trem46 varchar (1200),trem47 varchar (1200),trem48 varchar (1200),trem49 varchar (1200),trem50 varchar (1200))")
            com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2781")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' rep1 to rep50 are all nullable, so a row may carry any subset of them. Even an INSERT with
    ''' DEFAULT VALUES succeeds, getting only a new serial.
    ''' </summary>
    Public Sub insert_table_rep1(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim com As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Column numbers here are not zero-padded (rep1, rep10), unlike the taa columns in the
            ' other layouts, so code building these names from a counter should not pad: n = 5
            ' gives rep5.
            com.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, rep1 varchar (1200) , rep2 varchar (1200), rep3 varchar (1200) ,rep4 varchar (1200),rep5 varchar (1200) ,rep6 varchar (1200) ,rep7 varchar (1200),rep8 varchar (1200) ,rep9 varchar (1200) ,rep10 varchar (1200)  ,rep11 varchar (1200),rep12 varchar (1200) ,rep13 varchar (1200) ,rep14 varchar (1200) ,rep15 varchar (1200) ,rep16 varchar (1200),rep17 varchar (1200),rep18 varchar (1200) ,rep19 varchar (1200) ,rep20 varchar (1200) ,rep21 varchar (1200) ,rep22 varchar (1200) ,rep23 varchar (1200) ,rep24 varchar (1200) ,rep25 varchar (1200) ,rep26 varchar (1200) ,rep27 varchar (1200) ,rep28 varchar (1200) ,rep29 varchar (1200),rep30 varchar (1200) ,rep31 varchar (1200) ,rep32 varchar (1200),rep33 varchar (1200) ,rep34 varchar (1200) ,rep35 varchar (1200) ,rep36 varchar (1200) ,rep37 varchar (1200) ,rep38 varchar (1200) ,rep39 varchar (1200) ,rep40 varchar (1200),rep41 varchar (1200),rep42 varchar (1200),rep43 varchar (1200),rep44 varchar (1200),rep45 varchar (1200),rep46 varchar (1200),rep47 varchar (1200),rep48 varchar (1200),rep49 varchar (1200),rep50 varchar (1200))")
            com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2207")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The widest layout: serial plus taa01 to taa210, all nullable. At 211 columns it stays within
    ''' SQL Server's limit of 1,024 columns for an ordinary table.
    ''' </summary>
    Public Sub insert_table_car(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim com As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Names use two digits below 100 and three from 100 up. Code that builds names as
            ' "taa" plus a counter must pad single digits: n = 7 gives taa07, n = 42 gives taa42
            ' and n = 150 gives taa150.
            com.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200), taa101 varchar (1200) ,taa102 varchar (1200) ,taa103 varchar (1200) ,taa104 varchar (1200),taa105 varchar (1200),taa106 varchar (1200),taa107 varchar (1200),taa108 varchar (1200),taa109 varchar (1200),taa110 varchar (1200),taa111 varchar (1200),taa112 varchar (1200),taa113 varchar (1200),taa114 varchar (1200),taa115 varchar (1200),taa116 varchar (1200),taa117 varchar (1200),taa118 varchar (1200),taa119 varchar (1200),taa120 varchar (1200),taa121 varchar (1200),taa122 varchar (1200),taa123 varchar (1200) ,taa124 varchar (1200) ,taa125 varchar (1200)  ,taa126 varchar (1200) ,taa127 varchar (1200)  ,taa128 varchar (1200) ,taa129 varchar (1200) ,taa130 varchar (1200) ,taa131 varchar (1200) ,taa132 varchar (1200)  ,taa133 varchar (1200)  ,taa134 varchar (1200),taa135 varchar (1200),taa136 varchar (1200)  ,taa137 varchar (1200) ,taa138 varchar (1200)  ,taa139 varchar (1200)  ,taa140 varchar (1200)  ,taa141 varchar (1200),taa142 varchar (1200) , taa143 varchar (1200),taa144 varchar (1200),taa145 varchar (1200),taa146 varchar (1200),taa147 varchar (1200),taa148 varchar (1200),taa149 varchar (1200),taa150 varchar (1200), taa151 varchar (1200) ,taa152 varchar (1200) ,taa153 varchar (1200) ,taa154 varchar (1200),taa155 varchar (1200),taa156 varchar (1200),taa157 varchar (1200),taa158 varchar (1200),taa159 varchar (1200),taa160 varchar (1200),taa161 varchar (1200),taa162 varchar (1200),taa163 varchar (1200),taa164 varchar (1200),taa165 varchar (1200),taa166 varchar (1200),taa167 varchar (1200),taa168 varchar (1200),taa169 varchar (1200),taa170 varchar (1200),taa171 varchar (1200),taa172 varchar (1200),taa173 varchar (1200) ,taa174 varchar (1200) ,taa175 varchar (1200)  ,taa176 varchar (1200) ,taa177 varchar (1200)  ,taa178 varchar (1200) ,taa179 varchar (1200) ,taa180 varchar (1200) ,taa181 varchar (1200) ,taa182 varchar (1200)  ,taa183 varchar (1200)  ,taa184 varchar (1200),taa185 varchar (1200),taa186 varchar (1200)  ,taa187 varchar (1200) ,taa188 varchar (1200)  ,taa189 varchar (1200)  ,taa190 varchar (1200)  ,taa191 varchar (1200),taa192 varchar (1200) , taa193 varchar (1200),taa194 varchar (1200),taa195 varchar (1200),taa196 varchar (1200),taa197 varchar (1200),taa198 varchar (1200),taa199 varchar (1200),taa200 varchar (1200),taa201 varchar (1200),taa202 varchar (1200),taa203 varchar (1200),taa204 varchar (1200),taa205 varchar (1200),taa206 varchar (1200),taa207 varchar (1200),taa208 varchar (1200),taa209 varchar (1200),taa210 varchar (1200))")
            com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2316")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same naming and all-nullable columns as insert_table_car, but it stops at taa100, giving 101
    ''' columns including serial.
    ''' </summary>
    Public Sub insert_table_tag(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim com As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Any name past taa100, such as taa101, does not exist in this table, and a statement
            ' naming it fails with an invalid column error.
            com.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200))")
            com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1003")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Issues exactly the statement of insert_table230, including its nineteen not-null columns.
    ''' Only the caption differs, so either method produces the same table.
    ''' </summary>
    Public Sub insert_table_tt(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim com As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' A row needs values for taa01 to taa03, taa23 to taa33 and taa36 to taa40. For
            ' example, an insert that fills only taa01 to taa03 fails on taa23.
            com.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))")
            com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1004")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Produces the same image-plus-txt shape as insert_photo2, under its own caption.
    ''' </summary>
    Public Sub insert_photo_r(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim com As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Both columns are nullable, so a row can hold text with no picture or a picture with
            ' no text.
            com.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, photo image , txt varchar (1200))")
            com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1005")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a picture table of the drarador_ph01 to drarador_ph08 kind: photo, Path_txt and
    ''' taa01 to taa06.
    ''' </summary>
    Public Sub insert_photo_r01(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim com As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' All seven columns after serial are nullable, so a picture row can be stored first
            ' and its text columns filled in by a later update.
            com.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, photo image , Path_txt varchar (1200), taa01 varchar (1200), taa02 varchar (1200), taa03 varchar (1200), taa04 varchar (1200), taa05 varchar (1200), taa06 varchar (1200))")
            com.ExecuteNonQuery()
        Catch ex As Exception
            ' This caption is shared with insert_photo_r and insert_photo_r04, so the message box
            ' title alone does not show which of these three table creations failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1005")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates the QR picture table drarador_phqr: photo and taa01 to taa03.
    ''' </summary>
    Public Sub insert_photo_r04(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim com As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Only the three taa columns accompany the image here, so statements written for the
            ' insert_photo_r01 layout fail on this table if they name Path_txt or taa04 to taa06.
            com.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, photo image , taa01 varchar (1200), taa02 varchar (1200), taa03 varchar (1200))")
            com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1005")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates serial plus five nullable text columns, taa01 to taa05. insert_tablecomaka sends the
    ''' identical statement under a different caption.
    ''' </summary>
    Public Sub insert_tablecomcar(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim com As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            com.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200))")
            com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2315")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Because the statement matches insert_tablecomcar's, calling both with the same table_name
    ''' fails on the second call: the table already exists, and that call shows its own caption.
    ''' </summary>
    Public Sub insert_tablecomaka(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim com As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The five taa columns use two-digit names (taa01 to taa05), matching the padding used
            ' by the larger taa layouts above.
            com.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200))")
            com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2314")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

#End Region

End Module
