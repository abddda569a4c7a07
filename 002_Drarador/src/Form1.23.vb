' Creates SQL Server tables whose name the caller supplies, with one method per fixed column
' layout, all against the database named by the connection string in CSUD. Every method follows
' the same path: it replaces the form's shared oCmd with a new command on a fresh connection,
' builds a second command xcmd on that same connection, opens it, runs one CREATE TABLE statement
' and closes the connection in Finally. Each layout starts with an identity column serial, seeded
' at 1 and stepping by 1, as primary key, so inserts never need to supply it. Failures are not
' passed back: they end in a warning message box and the method returns normally, so a caller
' cannot tell whether the table now exists.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Layout with 50 taa columns after serial. taa01 and taa02 are int and the rest are
    ''' varchar(1200). taa03, taa23 to taa33 and taa36 to taa40 are not null, 17 required columns in
    ''' all, so the server rejects any insert that leaves one of them out.
    ''' </summary>
    Sub insert_table231(ByVal table_name As String)

        ' oCmd is a form-level field that all of these methods share and reassign on each call. It
        ' only carries the connection; its own CommandText is never set.
        oCmd = New SqlClient.SqlCommand
        ' A new connection per call means no state carries over between table creations. The
        ' connection stays closed until the Open inside Try.
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' xcmd shares oCmd's connection, so opening and closing oCmd.Connection also governs this
        ' command. It starts with empty text and gets its statement only after the connection is
        ' open.
        Dim xcmd As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            ' Open sits inside Try, so a bad connection string or an unreachable server is
            ' reported through the same message box as a failed CREATE.
            oCmd.Connection.Open()
            ' table_name is concatenated as given, without quoting, so it must already be a valid
            ' SQL Server identifier. For example, passing abc yields "create table abc(serial int
            ' not null Identity (1,1) ...". If a table of that name exists, the server raises an
            ' error and nothing is altered.
            xcmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 int,taa02 int,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            ' ExecuteNonQuery sends the DDL to the server and its return value is discarded.
            xcmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Style 0 + 48 + 0 means an OK button only, the exclamation icon and the first button
            ' as default. The caption code here is also used by insert_table231_6, so the box
            ' alone does not say which of the two failed.
            MsgBox(ex.Message, 0 + 48 + 0, "DorroRio - A2320")
        Finally
            ' Close runs on success and failure alike. Closing a connection that never opened does
            ' nothing, so an Open failure passes through here without raising a second error.
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Layout of 100 varchar(1200) columns, taa01 to taa100, none marked not null. An insert may
    ''' supply any subset of them, and the columns it leaves out become NULL.
    ''' </summary>
    Sub insert_table_care1(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim xcmd As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' Apart from serial, no column carries a constraint, so this table accepts a row with
            ' every taa column NULL.
            xcmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200))"
            xcmd.ExecuteNonQuery()
        Catch ex As Exception
            ' This caption code appears in no other method here, so it identifies this layout in
            ' an error report.
            MsgBox(ex.Message, 0 + 48 + 0, "DorroRio - A2944")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Its column list matches insert_table231 column for column, with the same two int columns and
    ''' the same 17 not null columns. Only the caption code of the error box differs, so changing
    ''' one layout does not change the other.
    ''' </summary>
    Sub insert_table232(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim xcmd As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            xcmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 int ,taa02 int,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            xcmd.ExecuteNonQuery()
        Catch ex As Exception
            ' This caption code is used by this method alone, unlike the code shared by
            ' insert_table231 and insert_table231_6.
            MsgBox(ex.Message, 0 + 48 + 0, "DorroRio - A2857")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Layout of 50 taa columns in which taa14 is the only int and taa01 to taa03 are required
    ''' text. The not null columns are taa01 to taa03, taa23 to taa33 and taa36 to taa40, 19 in all.
    ''' </summary>
    Sub insert_table231_6(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim xcmd As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' This layout differs from insert_table_tt only in taa14 being int rather than
            ' varchar(1200). A value such as 'abc' in taa14 is therefore rejected here but
            ' accepted there.
            xcmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 int,taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            xcmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Same caption code as insert_table231, so the message box alone does not tell the two
            ' methods apart.
            MsgBox(ex.Message, 0 + 48 + 0, "DorroRio - A2320")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Has the same 19 required columns as insert_table231_6, but all 50 taa columns are
    ''' varchar(1200). Numeric-looking data in taa14 is stored and compared as text, so '10' sorts
    ''' before '9'.
    ''' </summary>
    Sub insert_table_tt(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim xcmd As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            xcmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            xcmd.ExecuteNonQuery()
        Catch ex As Exception
            ' This caption code is used by this method alone.
            MsgBox(ex.Message, 0 + 48 + 0, "DorroRio - R1001")
        Finally
            oCmd.Connection.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Has 100 nullable columns like insert_table_care1, except that taa65 is int. An insert fails
    ''' if it supplies a value for taa65 that cannot convert to an integer.
    ''' </summary>
    Sub insert_table_lib27(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim xcmd As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            xcmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 int,taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200))"
            xcmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The same caption code appears in insert_table_tag, so an error report with it can
            ' come from either method.
            MsgBox(ex.Message, 0 + 48 + 0, "DorroRio - R1000")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' The widest layout, with 140 taa columns and none of them required. taa01 is int and taa02 to
    ''' taa140 are varchar(1200).
    ''' </summary>
    Sub insert_table_tag(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim xcmd As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' taa01 is the only numeric column, so filtering or sorting on it compares numbers,
            ' while every other taa column compares as text.
            xcmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 int ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200),taa101 varchar (1200),taa102 varchar (1200),taa103 varchar (1200),taa104 varchar (1200),taa105 varchar (1200),taa106 varchar (1200),taa107 varchar (1200),taa108 varchar (1200),taa109 varchar (1200),taa110 varchar (1200),taa111 varchar (1200),taa112 varchar (1200),taa113 varchar (1200),taa114 varchar (1200),taa115 varchar (1200),taa116 varchar (1200),taa117 varchar (1200),taa118 varchar (1200),taa119 varchar (1200),taa120 varchar (1200),taa121 varchar (1200),taa122 varchar (1200),taa123 varchar (1200),taa124 varchar (1200),taa125 varchar (1200),taa126 varchar (1200),taa127 varchar (1200),taa128 varchar (1200),taa129 varchar (1200),taa130 varchar (1200),taa131 varchar (1200),taa132 varchar (1200),taa133 varchar (1200),taa134 varchar (1200),taa135 varchar (1200),taa136 varchar (1200),taa137 varchar (1200),taa138 varchar (1200),taa139 varchar (1200),taa140 varchar (1200))"
            xcmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48 + 0, "DorroRio - R1000")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Small layout whose columns are named rather than taa-numbered. The material column holds up
    ''' to 150 characters, amo is varchar(20) rather than a number, and dedate is varchar(10).
    ''' </summary>
    Sub insert_table48(ByVal table_name As String)


        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim xcmd As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' Because amo and dedate are text, the server does no numeric or date checking on
            ' them. A 10-character string such as dd/mm/yyyy fills dedate exactly, and a longer
            ' one makes the insert fail with a truncation error.
            xcmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, material varchar (150), amo varchar (20), unite varchar (30), stor1 varchar (50), stor2 varchar (50), dedate varchar (10), bname varchar (50))"
            xcmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48 + 0, "DorroRio - A1218")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Three text columns follow serial: bkind and bnumber of up to 25 characters each, and tdate
    ''' of up to 10.
    ''' </summary>
    Sub insert_table50(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim xcmd As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' tdate is text, so the server does not check dates here. Any string of up to 10
            ' characters is accepted and compared character by character.
            xcmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, bkind varchar (25), bnumber varchar (25), tdate varchar (10)) "
            xcmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48 + 0, "DorroRio - A1219")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Layout with three int columns, pnumber, amount and asum, among text columns. It also has
    ''' eight separate name columns, name1 to name8, of up to 100 characters each.
    ''' </summary>
    Sub insert_table52(ByVal table_name As String)


        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim xcmd As New SqlClient.SqlCommand("", oCmd.Connection)


        Try
            oCmd.Connection.Open()
            ' Only pnumber, amount and asum get type checking. Supplying a value for one of them
            ' that cannot convert to int makes the whole insert fail, while the text columns fail
            ' only when a value exceeds their width.
            xcmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,pname varchar (100),pnumber int,amount int ,declaration varchar (300),paper varchar (50),place varchar (50) ,asum int,dedate varchar (10),pfrom varchar (100),name1 varchar (100),name2 varchar (100),name3 varchar (100),name4 varchar (100),name5 varchar (100),name6 varchar (100),name7 varchar (100),name8 varchar (100))"
            xcmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48 + 0, "DorroRio - A1220")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Nine nullable varchar(1200) columns follow serial. cnumber is among them, so it is also kept
    ''' as text.
    ''' </summary>
    Sub insert_table53(ByVal table_name As String)


        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim xcmd As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' With no not null columns, a row may hold any mix of supplied and NULL values. Each
            ' column accepts up to 1200 characters.
            xcmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,cname varchar (1200),csymbol varchar (1200) ,cnumber varchar (1200), unite varchar (1200) , unitet varchar (1200),cchek varchar (1200) , box varchar (1200),curr1 varchar (1200),curr2 varchar (1200))"
            xcmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48 + 0, "DorroRio - A1221")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fourteen columns follow serial. debt and credit are the only numeric ones, and the rest are
    ''' text from 20 to 100 characters wide.
    ''' </summary>
    Sub insert_table63(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim xcmd As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' decimal (12) sets a precision of 12 with the default scale of 0. debt and credit
            ' therefore hold whole numbers of up to 12 digits, and a fractional amount such as
            ' 10.75 does not keep its .75.
            xcmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,cname varchar (50),bnumber varchar (50) ,bondn varchar (50), note varchar (50) , account varchar (100) , scuer varchar (50) ,date varchar (20) , employee varchar (50) ,debt decimal (12) , credit decimal (12) , curr varchar (50) , tad varchar (50), noted varchar (100) , currt varchar (50) )"
            xcmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48 + 0, "DorroRio - A1222")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' A material column plus thirty further columns, fmat1 to fmat30, all varchar(350) and
    ''' nullable, giving up to 31 text values per row.
    ''' </summary>
    Sub insert_table55(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim xcmd As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' Column widths here are 350 rather than the 1200 used by the taa layouts. Inserting a
            ' longer string into any of these columns makes the insert fail.
            xcmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,material varchar (350),fmat1 varchar (350),fmat2 varchar (350),fmat3 varchar (350),fmat4 varchar (350),fmat5 varchar (350),fmat6 varchar (350),fmat7 varchar (350),fmat8 varchar (350),fmat9 varchar (350),fmat10 varchar (350),fmat11 varchar (350),fmat12 varchar (350),fmat13 varchar (350),fmat14 varchar (350),fmat15 varchar (350),fmat16 varchar (350),fmat17 varchar (350),fmat18 varchar (350),fmat19 varchar (350),fmat20 varchar (350),fmat21 varchar (350),fmat22 varchar (350),fmat23 varchar (350),fmat24 varchar (350),fmat25 varchar (350),fmat26 varchar (350),fmat27 varchar (350),fmat28 varchar (350),fmat29 varchar (350),fmat30 varchar (350))"
            xcmd.ExecuteNonQuery()
        Catch ex As Exception
            ' This caption code is used by this method alone. As elsewhere, the error is only
            ' shown and the caller continues as if the table had been created.
            MsgBox(ex.Message, 0 + 48 + 0, "DorroRio - A1223")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

End Class
