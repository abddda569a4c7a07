' Creates SQL Server tables whose names the caller supplies, each method issuing one CREATE TABLE
' statement with a fixed column layout. Every method follows the same sequence: it stores a fresh
' command in the shared oCmd variable, gives that command a new connection built from the CSUD
' connection string, binds a second command to the same connection, opens it, runs the statement,
' and closes the connection in a Finally block. All schemas start with an auto-numbered integer
' primary key named serial and store every other value as text. Failures from opening or executing
' are shown in a message box rather than thrown, so the caller gets no signal that the table was
' not created.
Imports System.Data.SqlClient

Partial Public Class Form132
    Inherits Form

    ''' <summary>
    ''' Builds a table with the serial key plus fifty varchar(1200) columns named hamzat1 through
    ''' hamzat50. Sub without an access modifier is Public inside a class.
    ''' </summary>
    Sub insert_table67(ByVal table_name As String)


        ' oCmd is not declared here, so this assignment replaces whatever command an earlier call
        ' left in it. This command is never executed; it only holds the connection that the
        ' Finally block closes.
        oCmd = New SqlCommand
        ' Each call creates a new connection, so nothing stays open between calls. This
        ' constructor runs outside the Try, so an exception it raises, for example from a
        ' malformed CSUD, goes to the caller instead of the message box.
        oCmd.Connection = New SqlConnection(CSUD)
        ' cmmd shares oCmd's connection object, so opening oCmd.Connection also opens the
        ' connection cmmd runs on. Its text starts empty and is filled in after the connection is
        ' open.
        Dim cmmd As New SqlCommand("", oCmd.Connection)

        Try
            ' Because Open is inside the Try, an unreachable server or rejected credentials end up
            ' in the message box below.
            oCmd.Connection.Open()

            ' The table name is spliced directly into the statement text, so it must already be a
            ' valid SQL Server identifier, bracketed by the caller if it contains spaces. Identity
            ' (1,1) numbers rows 1, 2, 3 and so on. The two literals joined by & form one
            ' statement, and the split has no effect on the SQL.
            cmmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, hamzat1 varchar (1200) , hamzat2 varchar (1200), hamzat3 varchar (1200) ,hamzat4 varchar (1200),hamzat5 varchar (1200) ,hamzat6 varchar (1200) ,hamzat7 varchar (1200),hamzat8 varchar (1200) ,hamzat9 varchar (1200) ,hamzat10 varchar (1200) " & " ,hamzat11 varchar (1200),hamzat12 varchar (1200) ,hamzat13 varchar (1200) ,hamzat14 varchar (1200) ,hamzat15 varchar (1200) ,hamzat16 varchar (1200),hamzat17 varchar (1200),hamzat18 varchar (1200) ,hamzat19 varchar (1200) ,hamzat20 varchar (1200) ,hamzat21 varchar (1200) ,hamzat22 varchar (1200) ,hamzat23 varchar (1200) ,hamzat24 varchar (1200) ,hamzat25 varchar (1200) ,hamzat26 varchar (1200) ,hamzat27 varchar (1200) ,hamzat28 varchar (1200) ,hamzat29 varchar (1200),hamzat30 varchar (1200) ,hamzat31 varchar (1200) ,hamzat32 varchar (1200),hamzat33 varchar (1200) ,hamzat34 varchar (1200) ,hamzat35 varchar (1200) ,hamzat36 varchar (1200) ,hamzat37 varchar (1200) ,hamzat38 varchar (1200) ,hamzat39 varchar (1200) ,hamzat40 varchar (1200),hamzat41 varchar (1200),hamzat42 varchar (1200),hamzat43 varchar (1200),hamzat44 varchar (1200),hamzat45 varchar (1200),hamzat46 varchar (1200),hamzat47 varchar (1200),hamzat48 varchar (1200),hamzat49 varchar (1200),hamzat50 varchar (1200))"
            ' The returned count is discarded; for a CREATE TABLE it is -1. If a table with this
            ' name already exists, SQL Server rejects the statement and the error lands in the
            ' Catch.
            cmmd.ExecuteNonQuery()

        Catch ex As Exception
            ' The error is shown and swallowed: execution continues after End Try and the Sub
            ' returns normally. The code in the caption differs for each method in this class,
            ' which identifies the table creator that failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1206")

        Finally
            ' Runs on success and failure alike. Closing a connection that never opened does not
            ' raise, so a failed Open still reaches this line without a second exception.
            oCmd.Connection.Close()

        End Try
    End Sub


    ''' <summary>
    ''' Follows the same pattern as insert_table67, but the table gets one hundred varchar(1200)
    ''' columns, hamza1 through hamza50 followed by tba1 through tba50. That gives 101 columns
    ''' including serial.
    ''' </summary>
    Sub insert_table_p(ByVal table_name As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmmd As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            ' The hamza prefix here differs by one letter from hamzat in insert_table67. Code that
            ' reads or writes these tables must use the prefix that matches the table it targets.
            cmmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, hamza1 varchar (1200) , hamza2 varchar (1200), hamza3 varchar (1200) ,hamza4 varchar (1200),hamza5 varchar (1200) ,hamza6 varchar (1200) ,hamza7 varchar (1200),hamza8 varchar (1200) ,hamza9 varchar (1200) ,hamza10 varchar (1200) " & " ,hamza11 varchar (1200),hamza12 varchar (1200) ,hamza13 varchar (1200) ,hamza14 varchar (1200) ,hamza15 varchar (1200) ,hamza16 varchar (1200),hamza17 varchar (1200),hamza18 varchar (1200) ,hamza19 varchar (1200) ,hamza20 varchar (1200) ,hamza21 varchar (1200) ,hamza22 varchar (1200) ,hamza23 varchar (1200) ,hamza24 varchar (1200) ,hamza25 varchar (1200) ,hamza26 varchar (1200) ,hamza27 varchar (1200) ,hamza28 varchar (1200) ,hamza29 varchar (1200),hamza30 varchar (1200) ,hamza31 varchar (1200) ,hamza32 varchar (1200),hamza33 varchar (1200) ,hamza34 varchar (1200) ,hamza35 varchar (1200) ,hamza36 varchar (1200) ,hamza37 varchar (1200) ,hamza38 varchar (1200) ,hamza39 varchar (1200) ,hamza40 varchar (1200),hamza41 varchar (1200),hamza42 varchar (1200),hamza43 varchar (1200),hamza44 varchar (1200),hamza45 varchar (1200),hamza46 varchar (1200),hamza47 varchar (1200),hamza48 varchar (1200),hamza49 varchar (1200),hamza50 varchar (1200),tba1 varchar (1200),tba2 varchar (1200),tba3 varchar (1200),tba4 varchar (1200),tba5 varchar (1200),tba6 varchar (1200),tba7 varchar (1200),tba8 varchar (1200),tba9 varchar (1200),tba10 varchar (1200),tba11 varchar (1200),tba12 varchar (1200),tba13 varchar (1200),tba14 varchar (1200),tba15 varchar (1200),tba16 varchar (1200),tba17 varchar (1200),tba18 varchar (1200),tba19 varchar (1200),tba20 varchar (1200),tba21 varchar (1200),tba22 varchar (1200),tba23 varchar (1200),tba24 varchar (1200),tba25 varchar (1200),tba26 varchar (1200),tba27 varchar (1200),tba28 varchar (1200),tba29 varchar (1200),tba30 varchar (1200),tba31 varchar (1200),tba32 varchar (1200),tba33 varchar (1200),tba34 varchar (1200),tba35 varchar (1200),tba36 varchar (1200),tba37 varchar (1200),tba38 varchar (1200),tba39 varchar (1200),tba40 varchar (1200),tba41 varchar (1200),tba42 varchar (1200),tba43 varchar (1200),tba44 varchar (1200),tba45 varchar (1200),tba46 varchar (1200),tba47 varchar (1200),tba48 varchar (1200),tba49 varchar (1200),tba50 varchar (1200))"
            cmmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2103")

        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Creates the serial key plus fifty varchar(1200) columns, rep1 through rep50. This is the
    ''' same shape as insert_table67 with a different column prefix.
    ''' </summary>
    Sub insert_table_rep(ByVal table_name As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmmd As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            ' Column n is named rep plus n without padding, for example rep7 and rep50. This
            ' differs from the zero-padded taa columns of insert_table29.
            cmmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, rep1 varchar (1200) , rep2 varchar (1200), rep3 varchar (1200) ,rep4 varchar (1200),rep5 varchar (1200) ,rep6 varchar (1200) ,rep7 varchar (1200),rep8 varchar (1200) ,rep9 varchar (1200) ,rep10 varchar (1200) " & " ,rep11 varchar (1200),rep12 varchar (1200) ,rep13 varchar (1200) ,rep14 varchar (1200) ,rep15 varchar (1200) ,rep16 varchar (1200),rep17 varchar (1200),rep18 varchar (1200) ,rep19 varchar (1200) ,rep20 varchar (1200) ,rep21 varchar (1200) ,rep22 varchar (1200) ,rep23 varchar (1200) ,rep24 varchar (1200) ,rep25 varchar (1200) ,rep26 varchar (1200) ,rep27 varchar (1200) ,rep28 varchar (1200) ,rep29 varchar (1200),rep30 varchar (1200) ,rep31 varchar (1200) ,rep32 varchar (1200),rep33 varchar (1200) ,rep34 varchar (1200) ,rep35 varchar (1200) ,rep36 varchar (1200) ,rep37 varchar (1200) ,rep38 varchar (1200) ,rep39 varchar (1200) ,rep40 varchar (1200),rep41 varchar (1200),rep42 varchar (1200),rep43 varchar (1200),rep44 varchar (1200),rep45 varchar (1200),rep46 varchar (1200),rep47 varchar (1200),rep48 varchar (1200),rep49 varchar (1200),rep50 varchar (1200))"
            cmmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2207")

        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Declared Public explicitly, as are the methods that follow; this matches the default the
    ''' three Subs above rely on. The table has three varchar(MAX) columns after serial.
    ''' </summary>
    Public Sub insert_table225(ByVal table_name As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmmd As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            ' The column is spelled acount1 here, as in insert_table41, while insert_table26 uses
            ' acount, so queries must match the exact spelling for each table. balance is stored
            ' as text, so ordering it in SQL without a conversion compares characters and puts '9'
            ' after '10'.
            cmmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, acount1 varchar(MAX) , balance varchar(MAX),znumber varchar(MAX) )"
            cmmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1207")

        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Creates three varchar(MAX) columns after serial: acount, balance and bdate.
    ''' </summary>
    Public Sub insert_table26(ByVal table_name As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmmd As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            ' bdate is text, so a range filter on it compares strings. Whether that ordering
            ' matches calendar order depends on the format callers store.
            cmmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, acount varchar(MAX), balance varchar(MAX) ,bdate varchar(MAX) )"
            cmmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1208")

        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Creates nine varchar(MAX) columns after serial.
    ''' </summary>
    Public Sub insert_table27(ByVal table_name As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmmd As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            ' Every column is varchar(MAX), so values such as those stored in fbal, deb, cre and
            ' bal come back as strings. Any arithmetic on them needs an explicit conversion in the
            ' query or in code.
            cmmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, mon varchar(MAX), fbal varchar(MAX), deb varchar(MAX), cre varchar(MAX), bal varchar(MAX),rat1 varchar(MAX),rat2 varchar(MAX),fdat varchar(MAX),ldat varchar(MAX))"
            cmmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1209")

        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Creates thirty varchar(MAX) columns after serial. Several come in numbered sets: phon1 to
    ''' phon4, fax1 to fax2, mob1 to mob3 and three name/email pairs.
    ''' </summary>
    Public Sub insert_table28(ByVal table_name As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmmd As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            ' fraction, flength and chek sit at positions 5 to 7 after serial here and also in
            ' insert_table29, so the two tables share those three names in the same places.
            cmmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, anumber varchar(MAX), aname varchar(MAX), aprim varchar(MAX), acom varchar(MAX), fraction varchar(MAX),flength varchar(MAX),chek varchar(MAX),comp varchar(MAX),head varchar(MAX),emp1 varchar(MAX),emp2 varchar(MAX),phon1 varchar(MAX),phon2 varchar(MAX),phon3 varchar(MAX),phon4 varchar(MAX),fax1 varchar(MAX),fax2 varchar(MAX),mob1 varchar(MAX),mob2 varchar(MAX),mob3 varchar(MAX),webs varchar(MAX),name1 varchar(MAX),email1 varchar(MAX),name2 varchar(MAX),email2 varchar(MAX),name3 varchar(MAX),email3 varchar(MAX),addr varchar(MAX),box varchar(MAX),note varchar(MAX))"
            cmmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1210")

        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Mixes two column widths: 26 varchar(MAX) named fields followed by 75 varchar(1200) columns,
    ''' taa01 through taa75. That gives 102 columns with serial.
    ''' </summary>
    Public Sub insert_table29(ByVal table_name As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmmd As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            ' The taa columns are zero-padded to two digits, so column 5 is taa05, not taa5. Code
            ' that builds these names from a number needs a two-digit format such as "00". The
            ' irregular spacing inside the literal does not affect the SQL.
            cmmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, enumber varchar(MAX), ename varchar(MAX), eprime varchar(MAX), ecom varchar(MAX), fraction varchar(MAX),flength varchar(MAX),chek varchar(MAX),father varchar(MAX),mother varchar(MAX),bplace varchar(MAX),bdate varchar(MAX),idn varchar(MAX),nan varchar(MAX),study varchar(MAX),eaddress varchar(MAX),phon1 varchar(MAX),phon2 varchar(MAX),mob1 varchar(MAX),mserver varchar(MAX),pacount varchar(MAX),sacount varchar(MAX),hdate varchar(MAX),payment varchar(MAX),agent varchar(MAX),a_percent varchar(MAX),pro varchar(MAX), taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200))"
            cmmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1211")

        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Creates four varchar(MAX) columns after serial: ename, eevent, edeclaration and edate.
    ''' </summary>
    Public Sub insert_table30(ByVal table_name As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmmd As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            cmmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, ename varchar(MAX), eevent varchar(MAX), edeclaration varchar(MAX),edate varchar(MAX))"
            cmmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1212")

        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Creates five varchar(MAX) columns after serial. Time and date are kept in separate text
    ''' columns, dtime and ddate.
    ''' </summary>
    Public Sub insert_table32(ByVal table_name As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmmd As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            ' Because both are text, chronological sorting needs both columns and a stored format
            ' whose character order matches time order.
            cmmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, dtime varchar(MAX), ddate varchar(MAX), dtext varchar(MAX), dstat varchar(MAX), dname varchar(MAX))"
            cmmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1213")

        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Creates the widest table in this class, with every column after serial declared
    ''' varchar(MAX).
    ''' </summary>
    Public Sub insert_table34(ByVal table_name As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmmd As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            ' The statement is built from many literals joined with & and the _ line continuation.
            ' Each piece except the last ends with a comma, so dropping it while editing would run
            ' two column definitions together. After five leading fields, most names come in
            ' groups that share a stem and differ by a final letter: groups of five ending s, a,
            ' u, d, p (uacount, umat, ucd and others), pairs ending s and p (ubshow, uscal and
            ' others), the single urank, and uc1 through uc45.
            cmmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, " & _
               " uname varchar(MAX), upass varchar(MAX), udate varchar(MAX), upchang varchar(MAX), ugs  varchar(MAX)," & _
                "uacounts  varchar(MAX), uacounta varchar(MAX), uacountu  varchar(MAX), " & _
                "uacountd varchar(MAX), uacountp varchar(MAX) ,umats varchar(MAX), umata varchar(MAX), umatu  varchar(MAX), umatd varchar(MAX), umatp varchar(MAX)," & _
                "uaddrs  varchar(MAX), uaddra varchar(MAX), uaddru varchar(MAX), uaddrd varchar(MAX), uaddrp varchar(MAX), " & _
                "uemps  varchar(MAX), uempa  varchar(MAX), uempu  varchar(MAX), uempd varchar(MAX), uempp  varchar(MAX), " & _
                "usells  varchar(MAX), usella varchar(MAX), usellu varchar(MAX), uselld  varchar(MAX), usellp  varchar(MAX), " & _
                "ubuys  varchar(MAX), ubuya  varchar(MAX), ubuyu  varchar(MAX), ubuyd  varchar(MAX), ubuyp varchar(MAX), " & _
                "uresells varchar(MAX), uresella varchar(MAX), uresellu  varchar(MAX), ureselld  varchar(MAX), uresellp varchar(MAX) , " & _
                "urebuys  varchar(MAX), urebuya  varchar(MAX), urebuyu varchar(MAX), urebuyd varchar(MAX), urebuyp  varchar(MAX), " & _
                "ufirsts  varchar(MAX), ufirsta varchar(MAX), ufirstu  varchar(MAX), ufirstd varchar(MAX), ufirstp  varchar(MAX), " & _
                "ubonds  varchar(MAX), ubonda  varchar(MAX), ubondu  varchar(MAX), ubondd  varchar(MAX), ubondp varchar(MAX), " & _
                "ugets  varchar(MAX), ugeta  varchar(MAX), ugetu  varchar(MAX), ugetd  varchar(MAX), ugetp  varchar(MAX) ," & _
                "upays  varchar(MAX), upaya  varchar(MAX), upayu  varchar(MAX), upayd  varchar(MAX), upayp  varchar(MAX), " & _
                "ubals varchar(MAX), ubala  varchar(MAX), ubalu  varchar(MAX), ubald  varchar(MAX), ubalp  varchar(MAX), " & _
                "udailys  varchar(MAX), udailya  varchar(MAX), udailyu  varchar(MAX), udailyd  varchar(MAX), udailyp  varchar(MAX), " & _
                "ufbonds varchar(MAX), ufbonda  varchar(MAX), ufbondu  varchar(MAX), ufbondd  varchar(MAX), ufbondp varchar(MAX)," & _
                "ubshows  varchar(MAX), ubshowp  varchar(MAX), uashows  varchar(MAX), uashowp  varchar(MAX), uscals  varchar(MAX), uscalp  varchar(MAX), " & _
                "uages varchar(MAX), uagep  varchar(MAX), utbs  varchar(MAX), utbp varchar(MAX), " & _
                "ummovs  varchar(MAX), ummovp  varchar(MAX), umpros  varchar(MAX), umprop varchar(MAX), uballs  varchar(MAX), uballp  varchar(MAX), " & _
                "uovers  varchar(MAX), uoverp  varchar(MAX), uminvs  varchar(MAX), uminvp  varchar(MAX),umstills  varchar(MAX), umstillp  varchar(MAX), " & _
                "umshorts  varchar(MAX), umshortp  varchar(MAX), ummprofs varchar(MAX), ummprofp varchar(MAX), umatmovs  varchar(MAX), umatmovp varchar(MAX), " & _
                "ucdraws  varchar(MAX), ucdrawp  varchar(MAX), umovers  varchar(MAX), umoverp  varchar(MAX), ummmovs  varchar(MAX), ummmovp  varchar(MAX), " & _
                "ubalances  varchar(MAX), ubalancep varchar(MAX), uprofs varchar(MAX), uprofp  varchar(MAX), ubays  varchar(MAX), ubayp  varchar(MAX) , urank  varchar(MAX), " & _
                "udbooks  varchar(MAX), udbookp  varchar(MAX), ubprofs  varchar(MAX), ubprofp  varchar(MAX), " & _
                "umprofs  varchar(MAX), umprofp  varchar(MAX), utrads  varchar(MAX), utradp  varchar(MAX), " & _
                "uplists  varchar(MAX), uplistp  varchar(MAX), ucds  varchar(MAX), ucda  varchar(MAX), " & _
                "ucdu  varchar(MAX), ucdd  varchar(MAX), ucdp  varchar(MAX), ucbs  varchar(MAX), ucba  varchar(MAX), " & _
                "ucbu  varchar(MAX), ucbd  varchar(MAX), ucbp  varchar(MAX), ucss  varchar(MAX), ucsa  varchar(MAX), " & _
                "ucsu  varchar(MAX), ucsd  varchar(MAX), ucsp  varchar(MAX), ucbos  varchar(MAX), ucbop  varchar(MAX), " & _
                "ucprs  varchar(MAX), ucprp  varchar(MAX), ucpr1s  varchar(MAX), ucpr1p  varchar(MAX), " & _
                 "uc1  varchar(MAX), uc2  varchar(MAX), uc3  varchar(MAX), uc4  varchar(MAX), uc5  varchar(MAX), uc6  varchar(MAX), uc7  varchar(MAX), " & _
                 "uc8  varchar(MAX), uc9  varchar(MAX), " & _
                 "uc10  varchar(MAX), uc11  varchar(MAX), uc12  varchar(MAX), uc13  varchar(MAX), uc14  varchar(MAX), uc15  varchar(MAX), uc16  varchar(MAX), " & _
                 "uc17  varchar(MAX), uc18  varchar(MAX), uc19  varchar(MAX), " & _
                 "uc20  varchar(MAX), uc21  varchar(MAX), uc22  varchar(MAX), uc23  varchar(MAX), uc24  varchar(MAX), uc25  varchar(MAX), uc26  varchar(MAX), " & _
                 "uc27  varchar(MAX), uc28  varchar(MAX), uc29  varchar(MAX), " & _
                 "uc30  varchar(MAX), uc31  varchar(MAX), uc32  varchar(MAX), uc33  varchar(MAX), uc34  varchar(MAX), uc35  varchar(MAX), uc36  varchar(MAX), " & _
                 "uc37  varchar(MAX), uc38  varchar(MAX), uc39  varchar(MAX), " & _
                 "uc40  varchar(MAX), uc41  varchar(MAX), uc42  varchar(MAX), uc43  varchar(MAX), uc44  varchar(MAX), uc45  varchar(MAX)) "

            ' Runs the single statement built above. SQL Server caps a table at 1,024 columns,
            ' well above the count defined here.
            cmmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1214")

        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other methods, this table uses short fixed widths. material is 100 characters,
    ''' amo is 10, pricing and sumprice are 20, and unite, place and place1 through place19 are 50
    ''' each.
    ''' </summary>
    Public Sub insert_table36(ByVal table_name As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmmd As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            ' With SqlClient's default settings, inserting a longer value raises a truncation
            ' error rather than silently cutting it. For example, amo accepts '1234567890' but
            ' rejects an 11-character amount, so callers must keep values within these widths.
            cmmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, " & _
                " material varchar (100), amo  varchar (10),unite  varchar (50), place varchar (50), pricing varchar (20)," & _
                "sumprice varchar (20), place1 varchar (50), place2 varchar (50), place3 varchar (50), place4 varchar (50), place5 varchar (50), place6 varchar (50), place7 varchar (50), place8 varchar (50), place9 varchar (50), place10 varchar (50), place11 varchar (50), place12 varchar (50), place13 varchar (50), place14 varchar (50), place15 varchar (50), place16 varchar (50), place17 varchar (50), place18 varchar (50), place19 varchar (50)) "

            ' Runs the statement; widths too small for later data cannot be widened here, because
            ' on a second call the table already exists and the error goes to the message box.
            cmmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1215")

        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Creates thirty-four varchar(MAX) columns after serial: fourteen named fields from debt to
    ''' price, then daily1 through daily20.
    ''' </summary>
    Public Sub insert_table41(ByVal table_name As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmmd As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            ' acount1 and amo reuse column names from insert_table225 and insert_table36. Each
            ' table is created independently with no foreign keys, so nothing in the schema links
            ' their values.
            cmmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar(MAX),credit varchar(MAX),acount1 varchar(MAX) ,declaration varchar(MAX),dedate varchar(MAX),bkind varchar(MAX),mony varchar(MAX),bname varchar(MAX),brank varchar(MAX),carde varchar(MAX),orderz varchar(MAX),amo varchar(MAX),amla varchar(MAX),price varchar(MAX),daily1 varchar(MAX),daily2 varchar(MAX),daily3 varchar(MAX),daily4 varchar(MAX),daily5 varchar(MAX),daily6 varchar(MAX),daily7 varchar(MAX),daily8 varchar(MAX),daily9 varchar(MAX),daily10 varchar(MAX),daily11 varchar(MAX),daily12 varchar(MAX),daily13 varchar(MAX),daily14 varchar(MAX),daily15 varchar(MAX),daily16 varchar(MAX),daily17 varchar(MAX),daily18 varchar(MAX),daily19 varchar(MAX),daily20 varchar(MAX))"
            cmmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1216")

        Finally
            ' Closing returns the connection to the pool when pooling is left at the SqlClient
            ' default in CSUD, so the next call's Open can reuse it cheaply.
            oCmd.Connection.Close()

        End Try
    End Sub

End Class
