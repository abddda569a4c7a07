' Creates SQL Server tables with fixed column layouts, and fills two controls from the name of a
' file the user picks. Each insert_ method takes a table name, opens a new connection built from
' CSUD and runs one CREATE TABLE whose name passes through QuoteTableName. Any error is shown in a
' message box whose caption carries a code, and the connection is closed in Finally. Every method
' reassigns the shared oCmd field and uses it only to hold the connection, while the statement
' itself runs on a local command bound to that same connection. No method returns a result or
' rethrows, so the caller cannot tell from the call whether the table was made. Every table starts
' with an identity column, serial, that is the primary key and counts from 1 in steps of 1.
Imports System.Data.SqlClient
Partial Public Class Form132
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a table of twelve varchar(MAX) columns after the serial key, none marked not null, so
    ''' a row can be inserted with only some of them given. Because all the values are stored as
    ''' text, SQL comparisons and ORDER BY on them work on strings, so for example '10' sorts before
    ''' '9'.
    ''' </summary>
    Public Sub insert_table42(table_name As String)
        ' oCmd is a form-level field that every insert_ method overwrites. After any of these
        ' calls it holds a command whose connection has been closed, and a later read of oCmd sees
        ' the one made last.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The statement runs on this second command, which shares oCmd's connection object, so
        ' opening and closing oCmd.Connection governs both commands.
        Dim oCmd_details As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            ' Open sits inside Try, so a bad connection string or an unreachable server ends in
            ' the message box below rather than in an exception for the caller.
            oCmd.Connection.Open()
            ' The name is bracket-quoted but not otherwise checked. A table that already exists
            ' makes ExecuteNonQuery throw, and control goes to Catch without changing the
            ' database.
            oCmd_details.CommandText = "create table " + QuoteTableName(table_name) + "(" +
                "serial int not null Identity (1,1) primary key," +
                "bkind varchar(MAX)," +
"acount varchar(MAX)," +
"declaration varchar(MAX)," +
"s_house varchar(MAX)," +
"bnumber varchar(MAX)," +
"dedate varchar(MAX) ," +
"price varchar(MAX)," +
"discount varchar(MAX)," +
"transport varchar(MAX)," +
"bname varchar(MAX)," +
"brank varchar(MAX)," +
"carde varchar(MAX))"
            ' For DDL, ExecuteNonQuery returns -1 and the value is ignored here, so the only sign
            ' of success is that no exception is raised.
            oCmd_details.ExecuteNonQuery()
        Catch ex As Exception
            ' The trailing code in the caption identifies this method in the message. Other
            ' methods use their own codes, though some share one: R1000 appears twice and
            ' Drarador05 - A2948 three times.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1217")
        Finally
            ' Finally runs on success and on failure alike. Close on a SqlConnection that never
            ' opened does not throw, so a failed Open still ends here without a second error.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Makes 50 varchar(1200) columns, taz01 to taz50, after serial. Nineteen of them are not null
    ''' (taz01 to taz03, taz23 to taz33 and taz36 to taz40), so every insert must supply all
    ''' nineteen or the server rejects the row.
    ''' </summary>
    Public Sub insert_table_taz(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_details As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd_details.CommandText = "create table " + QuoteTableName(table_name) + "(serial int not null Identity (1,1) primary key," +
                " taz01 varchar (1200) not null,taz02 varchar (1200) not null,taz03 varchar (1200) not null,taz04 varchar (1200),taz05 varchar (1200),taz06 varchar (1200),taz07 varchar (1200),taz08 varchar (1200),taz09 varchar (1200),taz10 varchar (1200),taz11 varchar (1200),taz12 varchar (1200),taz13 varchar (1200),taz14 varchar (1200),taz15 varchar (1200),taz16 varchar (1200),taz17 varchar (1200),taz18 varchar (1200),taz19 varchar (1200),taz20 varchar (1200),taz21 varchar (1200),taz22 varchar (1200),taz23 varchar (1200) not null,taz24 varchar (1200) not null,taz25 varchar (1200) not null ,taz26 varchar (1200) not null,taz27 varchar (1200) not null ,taz28 varchar (1200) not null,taz29 varchar (1200) not null,taz30 varchar (1200) not null,taz31 varchar (1200) not null,taz32 varchar (1200) not null ,taz33 varchar (1200) not null ,taz34 varchar (1200),taz35 varchar (1200),taz36 varchar (1200) not null ,taz37 varchar (1200) not null,taz38 varchar (1200) not null ,taz39 varchar (1200) not null ,taz40 varchar (1200) not null ,taz41 varchar (1200),taz42 varchar (1200) , taz43 varchar (1200),taz44 varchar (1200),taz45 varchar (1200),taz46 varchar (1200),taz47 varchar (1200),taz48 varchar (1200),taz49 varchar (1200),taz50 varchar (1200))"
            oCmd_details.ExecuteNonQuery()
        Catch ex As Exception
            ' A2151 is the code that marks a failure of this method in the message box.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2151")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Gives the same 50-column layout, with the same 19 not-null positions, as insert_table_taz,
    ''' but names the columns taa01 to taa50. insert_table234 and insert_table_tt produce this
    ''' identical schema too.
    ''' </summary>
    Public Sub insert_table230(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_details As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd_details.CommandText = "create table " + QuoteTableName(table_name) + "(serial int not null Identity (1,1) primary key," +
                " taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            oCmd_details.ExecuteNonQuery()
        Catch ex As Exception
            ' A2169 marks this method. Since three methods build the same table, the caption code
            ' is what tells their errors apart.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2169")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Makes 100 columns, taa01 to taa100, all varchar(1200) and all nullable, so a row may leave
    ''' any of them empty. Only serial is filled by the server.
    ''' </summary>
    Public Sub insert_table_care1(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_details As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd_details.CommandText = "create table " + QuoteTableName(table_name) + "(" +
                "serial int not null Identity (1,1) primary key," +
                " taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200))"
            oCmd_details.ExecuteNonQuery()
        Catch ex As Exception
            ' A2944 identifies a failure of this 100-column create.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2944")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The DDL text is identical to insert_table230's. Only the caption differs: Drarador05 -
    ''' A2948, which insert_table02886 and insert_table026 also show.
    ''' </summary>
    Public Sub insert_table234(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_details As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd_details.CommandText = "create table " + QuoteTableName(table_name) + "(serial int not null Identity (1,1) primary key," +
                " taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            oCmd_details.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador05 - A2948")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' A nine-column table. material and scom hold up to 150 characters, amo through gen_sum up to
    ''' 50 each, and snum is the only numeric column.
    ''' </summary>
    Public Sub insert_table60(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_details As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Under SQL Server's default settings, an insert whose text is longer than a column's
            ' size is rejected rather than cut short, so amo and the other 50-character columns
            ' limit what callers may store.
            oCmd_details.CommandText = "create table " + QuoteTableName(table_name) + "(serial int not null Identity (1,1) primary key ,material varchar (150),amo varchar (50),unite varchar (50),med varchar (50),ssum varchar (50), stor varchar (50),gen_sum varchar (50),scom varchar (150),snum int)"
            oCmd_details.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1228")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same schema as insert_table230 and insert_table234. Its caption code, R1001, is what sets
    ''' its errors apart.
    ''' </summary>
    Public Sub insert_table_tt(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_details As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd_details.CommandText = "create table " + QuoteTableName(table_name) + "(serial int not null Identity (1,1) primary key," +
                " taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            oCmd_details.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1001")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Makes 100 nullable columns like insert_table_care1, except that taa01 is int. Numeric
    ''' ordering and arithmetic therefore work on taa01, while the other 99 columns stay text.
    ''' </summary>
    Public Sub insert_table_tag(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_details As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd_details.CommandText = "create table " + QuoteTableName(table_name) + "(serial int not null Identity (1,1) primary key," +
                " taa01 int ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200))"
            oCmd_details.ExecuteNonQuery()
        Catch ex As Exception
            ' R1000 is shared with insert_table_lib27, so this message alone does not show which
            ' of the two creates failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1000")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates two columns after serial: photo, of the image type for binary data, and txt,
    ''' varchar(1200).
    ''' </summary>
    Public Sub insert_photo_r(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_details As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Both columns are nullable, so a row can hold a picture with no text or text with no
            ' picture.
            oCmd_details.CommandText = "create table " + QuoteTableName(table_name) + "(serial int not null Identity (1,1) primary key," +
                " photo image , txt varchar (1200))"
            oCmd_details.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1002")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Follows the insert_table230 layout except that taa01 and taa02 are nullable int columns.
    ''' taa03, taa23 to taa33 and taa36 to taa40 stay not null, 17 columns that every insert must
    ''' fill.
    ''' </summary>
    Public Sub insert_table231(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_details As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Text that cannot convert to a number makes an insert into taa01 or taa02 fail on the
            ' server.
            oCmd_details.CommandText = "create table " + QuoteTableName(table_name) + "(serial int not null Identity (1,1) primary key," +
                " taa01 int,taa02 int,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            oCmd_details.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2320")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Makes 100 nullable columns as in insert_table_care1, with taa65 as the single int column and
    ''' all the others varchar(1200).
    ''' </summary>
    Public Sub insert_table_lib27(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_details As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd_details.CommandText = "create table " + QuoteTableName(table_name) + "(serial int not null Identity (1,1) primary key," +
                " taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 int,taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200))"
            oCmd_details.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1000")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Seven columns: taa01 to taa03 are required text, taa05 is int, and taa04, taa06 and taa07
    ''' are optional text.
    ''' </summary>
    Public Sub insert_table02886(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_details As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Apart from serial, taa05 is the only numeric column here, so its values sort and
            ' compare as numbers while the rest compare as strings.
            oCmd_details.CommandText = "create table " + QuoteTableName(table_name) + "(" +
                "serial int not null Identity (1,1) primary key," +
                " taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 int,taa06 varchar (1200),taa07 varchar (1200))"
            oCmd_details.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador05 - A2948")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fifteen varchar(1200) columns, of which only taa01 to taa03 are not null.
    ''' </summary>
    Public Sub insert_table026(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_details As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd_details.CommandText = "create table " + QuoteTableName(table_name) + "(" +
                "serial int not null Identity (1,1) primary key," +
                " taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200))"
            oCmd_details.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador05 - A2948")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Wraps the name in square brackets and doubles each closing bracket inside it, so the whole
    ''' string is read as one identifier; for example, a]b becomes [a]]b]. A name such as dbo.x
    ''' becomes [dbo.x], a single table whose name contains a dot, not table x in schema dbo. A
    ''' Nothing name throws from Replace, and since every caller calls this inside its Try, that
    ''' error appears in the message box.
    ''' </summary>
    Private Shared Function QuoteTableName(table_name As String) As String
        Return "[" + table_name.Replace("]", "]]") + "]"
    End Function

    ''' <summary>
    ''' Lets the user pick a file, shows its full path in Label28 and puts into TextBoxX1 the part
    ''' of the file name before its first underscore. Cancelling the dialog clears both controls
    ''' instead.
    ''' </summary>
    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click
        Dim lastIndex As Integer
        Dim fileName As String
        Dim prefix As String = Nothing
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Label28.Text = OpenFileDialog1.FileName
            ' Only the file name with its extension is scanned, so underscores in folder names
            ' never affect the prefix.
            fileName = New IO.FileInfo(OpenFileDialog1.FileName).Name
            lastIndex = fileName.Length - 1
            ' Walks the name one character at a time and stops at the first underscore. For
            ' example, AB12_x_y.pdf stops at index 4 and yields AB12, and an underscore at index 0
            ' yields an empty prefix.
            For i As Integer = 0 To lastIndex
                If fileName.Substring(i, 1) = "_" Then
                    prefix = fileName.Substring(0, i)
                    Exit For
                End If
                ' This test comes after the underscore test, so a name whose last character is an
                ' underscore still takes the text before it: AB_ gives AB.
                If i = lastIndex Then
                    ' With no underscore in the name, the extension and its dot are dropped. For
                    ' example, "AB12.pdf" gives "AB12".
                    prefix = IO.Path.GetFileNameWithoutExtension(fileName)
                End If
            Next
            ' If the name were empty, the loop would not run and prefix would stay Nothing, which
            ' the text box shows as empty.
            TextBoxX1.Text = prefix
            ' Return skips the two clearing lines below, which run only when the dialog is closed
            ' without OK.
            Return
        End If
        TextBoxX1.Text = ""
        Label28.Text = ""
    End Sub

End Class
