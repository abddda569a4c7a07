' Creates SQL Server tables on demand, each method taking a table name and running one CREATE
' TABLE statement whose column list that method fixes. All methods share one shape. A new
' connection built from the CSUD connection string is stored on the form's oCmd field, and a
' second command dCmd runs on that same connection object. Errors are shown in a message box whose
' title code differs per method, and the connection is closed in Finally. Every table begins with
' an auto-numbered serial primary key, and all other columns are varchar, so amounts and dates are
' stored as text.
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Function"

    ''' <summary>
    ''' Builds a table of 51 columns: serial plus hamzat1 through hamzat50, each varchar(1200), so
    ''' an insert of a longer string into any of them is rejected by SQL Server.
    ''' </summary>
    Public Sub insert_table67(ByVal table_name As String)
        ' oCmd is a form-level field, so each call replaces whatever command it held before; after
        ' this method returns it still refers to the connection made here, closed.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' dCmd is given the very same connection object, so opening oCmd.Connection below is what
        ' lets dCmd execute; its text is filled in only after Open.
        Dim dCmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            ' Open is inside Try, so an unreachable server or bad connection string ends in the
            ' message box rather than an exception to the caller.
            oCmd.Connection.Open()
            ' table_name is spliced into the SQL text as-is, so it must already be a valid
            ' identifier; a name with spaces or a reserved word needs square brackets, or CREATE
            ' TABLE fails. Identity (1,1) makes the first inserted row serial 1, the next 2, and
            ' so on.
            dCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, hamzat1 varchar (1200) , hamzat2 varchar (1200), hamzat3 varchar (1200) ,hamzat4 varchar (1200),hamzat5 varchar (1200) ,hamzat6 varchar (1200) ,hamzat7 varchar (1200),hamzat8 varchar (1200) ,hamzat9 varchar (1200) ,hamzat10 varchar (1200)  ,hamzat11 varchar (1200),hamzat12 varchar (1200) ,hamzat13 varchar (1200) ,hamzat14 varchar (1200) ,hamzat15 varchar (1200) ,hamzat16 varchar (1200),hamzat17 varchar (1200),hamzat18 varchar (1200) ,hamzat19 varchar (1200) ,hamzat20 varchar (1200) ,hamzat21 varchar (1200) ,hamzat22 varchar (1200) ,hamzat23 varchar (1200) ,hamzat24 varchar (1200) ,hamzat25 varchar (1200) ,hamzat26 varchar (1200) ,hamzat27 varchar (1200) ,hamzat28 varchar (1200) ,hamzat29 varchar (1200),hamzat30 varchar (1200) ,hamzat31 varchar (1200) ,hamzat32 varchar (1200),hamzat33 varchar (1200) ,hamzat34 varchar (1200) ,hamzat35 varchar (1200) ,hamzat36 varchar (1200) ,hamzat37 varchar (1200) ,hamzat38 varchar (1200) ,hamzat39 varchar (1200) ,hamzat40 varchar (1200),hamzat41 varchar (1200),hamzat42 varchar (1200),hamzat43 varchar (1200),hamzat44 varchar (1200),hamzat45 varchar (1200),hamzat46 varchar (1200),hamzat47 varchar (1200),hamzat48 varchar (1200),hamzat49 varchar (1200),hamzat50 varchar (1200))"
            ' If a table with this name already exists, SQL Server raises an error here and the
            ' existing table is left unchanged.
            dCmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The exception is not rethrown and the Sub returns nothing, so the caller cannot tell
            ' a failed creation from a successful one; only the user sees the message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1206")
        Finally
            ' Close on a connection that never opened does not throw, so this runs whether or not
            ' Open succeeded.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the widest table here, 151 columns: serial, hamza1 to hamza50 and tba1 to tba100. All
    ''' are varchar(1200) except hamza5, which allows 3000 characters.
    ''' </summary>
    Public Sub insert_table_p(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim dCmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            dCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, hamza1 varchar (1200) , hamza2 varchar (1200), hamza3 varchar (1200) ,hamza4 varchar (1200),hamza5 varchar (3000) ,hamza6 varchar (1200) ,hamza7 varchar (1200),hamza8 varchar (1200) ,hamza9 varchar (1200) ,hamza10 varchar (1200)  ,hamza11 varchar (1200),hamza12 varchar (1200) ,hamza13 varchar (1200) ,hamza14 varchar (1200) ,hamza15 varchar (1200) ,hamza16 varchar (1200),hamza17 varchar (1200),hamza18 varchar (1200) ,hamza19 varchar (1200) ,hamza20 varchar (1200) ,hamza21 varchar (1200) ,hamza22 varchar (1200) ,hamza23 varchar (1200) ,hamza24 varchar (1200) ,hamza25 varchar (1200) ,hamza26 varchar (1200) ,hamza27 varchar (1200) ,hamza28 varchar (1200) ,hamza29 varchar (1200),hamza30 varchar (1200) ,hamza31 varchar (1200) ,hamza32 varchar (1200),hamza33 varchar (1200) ,hamza34 varchar (1200) ,hamza35 varchar (1200) ,hamza36 varchar (1200) ,hamza37 varchar (1200) ,hamza38 varchar (1200) ,hamza39 varchar (1200) ,hamza40 varchar (1200),hamza41 varchar (1200),hamza42 varchar (1200),hamza43 varchar (1200),hamza44 varchar (1200),hamza45 varchar (1200),hamza46 varchar (1200),hamza47 varchar (1200),hamza48 varchar (1200),hamza49 varchar (1200),hamza50 varchar (1200),tba1 varchar (1200),tba2 varchar (1200),tba3 varchar (1200),tba4 varchar (1200),tba5 varchar (1200),tba6 varchar (1200),tba7 varchar (1200),tba8 varchar (1200),tba9 varchar (1200),tba10 varchar (1200),tba11 varchar (1200),tba12 varchar (1200),tba13 varchar (1200),tba14 varchar (1200),tba15 varchar (1200),tba16 varchar (1200),tba17 varchar (1200),tba18 varchar (1200),tba19 varchar (1200),tba20 varchar (1200),tba21 varchar (1200),tba22 varchar (1200),tba23 varchar (1200),tba24 varchar (1200),tba25 varchar (1200),tba26 varchar (1200),tba27 varchar (1200),tba28 varchar (1200),tba29 varchar (1200),tba30 varchar (1200),tba31 varchar (1200),tba32 varchar (1200),tba33 varchar (1200),tba34 varchar (1200),tba35 varchar (1200),tba36 varchar (1200),tba37 varchar (1200),tba38 varchar (1200),tba39 varchar (1200),tba40 varchar (1200),tba41 varchar (1200),tba42 varchar (1200),tba43 varchar (1200),tba44 varchar (1200),tba45 varchar (1200),tba46 varchar (1200),tba47 varchar (1200),tba48 varchar (1200),tba49 varchar (1200),tba50 varchar (1200),tba51 varchar (1200),tba52 varchar (1200),tba53 varchar (1200),tba54 varchar (1200),tba55 varchar (1200),tba56 varchar (1200),tba57 varchar (1200),tba58 varchar (1200),tba59 varchar (1200),tba60 varchar (1200),tba61 varchar (1200),tba62 varchar (1200),tba63 varchar (1200),tba64 varchar (1200),tba65 varchar (1200),tba66 varchar (1200),tba67 varchar (1200),tba68 varchar (1200),tba69 varchar (1200),tba70 varchar (1200),tba71 varchar (1200),tba72 varchar (1200),tba73 varchar (1200),tba74 varchar (1200),tba75 varchar (1200),tba76 varchar (1200),tba77 varchar (1200),tba78 varchar (1200),tba79 varchar (1200),tba80 varchar (1200),tba81 varchar (1200),tba82 varchar (1200),tba83 varchar (1200),tba84 varchar (1200),tba85 varchar (1200),tba86 varchar (1200),tba87 varchar (1200),tba88 varchar (1200),tba89 varchar (1200),tba90 varchar (1200),tba91 varchar (1200),tba92 varchar (1200),tba93 varchar (1200),tba94 varchar (1200),tba95 varchar (1200),tba96 varchar (1200),tba97 varchar (1200),tba98 varchar (1200),tba99 varchar (1200),tba100 varchar (1200))"
            dCmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Code A2103 in the title tells this method's failure apart from the other creators.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2103")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same layout as insert_table67, with column names rep1 to rep50 instead of hamzat1 to
    ''' hamzat50: 51 columns, each text column capped at 1200 characters.
    ''' </summary>
    Public Sub insert_table_rep(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim dCmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Column widths here must match whatever the insert code writes into rep1..rep50; a
            ' longer value fails the insert, not this creation.
            dCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, rep1 varchar (1200) , rep2 varchar (1200), rep3 varchar (1200) ,rep4 varchar (1200),rep5 varchar (1200) ,rep6 varchar (1200) ,rep7 varchar (1200),rep8 varchar (1200) ,rep9 varchar (1200) ,rep10 varchar (1200)  ,rep11 varchar (1200),rep12 varchar (1200) ,rep13 varchar (1200) ,rep14 varchar (1200) ,rep15 varchar (1200) ,rep16 varchar (1200),rep17 varchar (1200),rep18 varchar (1200) ,rep19 varchar (1200) ,rep20 varchar (1200) ,rep21 varchar (1200) ,rep22 varchar (1200) ,rep23 varchar (1200) ,rep24 varchar (1200) ,rep25 varchar (1200) ,rep26 varchar (1200) ,rep27 varchar (1200) ,rep28 varchar (1200) ,rep29 varchar (1200),rep30 varchar (1200) ,rep31 varchar (1200) ,rep32 varchar (1200),rep33 varchar (1200) ,rep34 varchar (1200) ,rep35 varchar (1200) ,rep36 varchar (1200) ,rep37 varchar (1200) ,rep38 varchar (1200) ,rep39 varchar (1200) ,rep40 varchar (1200),rep41 varchar (1200),rep42 varchar (1200),rep43 varchar (1200),rep44 varchar (1200),rep45 varchar (1200),rep46 varchar (1200),rep47 varchar (1200),rep48 varchar (1200),rep49 varchar (1200),rep50 varchar (1200))"
            dCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2207")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a four-column table: serial, acount1, balance and znumber, all text columns
    ''' varchar(MAX) with no length cap.
    ''' </summary>
    Public Sub insert_table225(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim dCmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' balance is varchar, so ordering or comparing it in SQL is by text: "10" sorts before
            ' "9". Numeric work needs a conversion in the query or in the code that reads it.
            dCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, acount1 varchar(MAX) , balance varchar(MAX),znumber varchar(MAX) )"
            dCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1207")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Creates a four-column table: serial, acount, balance and bdate, all varchar(MAX).
    ''' </summary>
    Public Sub insert_table26(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim dCmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' bdate is text, so date order holds in a sort only if every value is written in a
            ' fixed year-month-day form; otherwise "2/1" sorts after "10/1".
            dCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, acount varchar(MAX), balance varchar(MAX) ,bdate varchar(MAX) )"
            dCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1208")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a ten-column table: serial plus mon, fbal, deb, cre, bal, rat1, rat2, fdat and ldat,
    ''' all varchar(MAX).
    ''' </summary>
    Public Sub insert_table27(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim dCmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' None of the nine text columns is NOT NULL, so a row may be inserted with any subset
            ' of them filled; only serial is always assigned, by the identity.
            dCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, mon varchar(MAX), fbal varchar(MAX), deb varchar(MAX), cre varchar(MAX), bal varchar(MAX),rat1 varchar(MAX),rat2 varchar(MAX),fdat varchar(MAX),ldat varchar(MAX))"
            dCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1209")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a 31-column table: serial plus 30 varchar(MAX) columns, from anumber and aname
    ''' through contact fields (phon1..phon4, fax1, fax2, mob1..mob3, three name/email pairs) to
    ''' addr, box and note.
    ''' </summary>
    Public Sub insert_table28(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim dCmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Column order here is the order a SELECT * returns, so code reading these rows by
            ' position depends on it staying as written.
            dCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, anumber varchar(MAX), aname varchar(MAX), aprim varchar(MAX), acom varchar(MAX), fraction varchar(MAX),flength varchar(MAX),chek varchar(MAX),comp varchar(MAX),head varchar(MAX),emp1 varchar(MAX),emp2 varchar(MAX),phon1 varchar(MAX),phon2 varchar(MAX),phon3 varchar(MAX),phon4 varchar(MAX),fax1 varchar(MAX),fax2 varchar(MAX),mob1 varchar(MAX),mob2 varchar(MAX),mob3 varchar(MAX),webs varchar(MAX),name1 varchar(MAX),email1 varchar(MAX),name2 varchar(MAX),email2 varchar(MAX),name3 varchar(MAX),email3 varchar(MAX),addr varchar(MAX),box varchar(MAX),note varchar(MAX))"
            dCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1210")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Creates a 137-column table: serial, 26 named columns from enumber to pro, then taa01 to
    ''' taa110, every text column varchar(700).
    ''' </summary>
    Public Sub insert_table29(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim dCmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The numbered columns are zero-padded only below 100 (taa01..taa99, then
            ' taa100..taa110), so code building these names must pad to two digits, not three:
            ' taa5 does not exist, taa05 does.
            dCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, enumber varchar(700), ename varchar(700), eprime varchar(700), ecom varchar(700), fraction varchar(700),flength varchar(700),chek varchar(700),father varchar(700),mother varchar(700),bplace varchar(700),bdate varchar(700),idn varchar(700),nan varchar(700),study varchar(700),eaddress varchar(700),phon1 varchar(700),phon2 varchar(700),mob1 varchar(700),mserver varchar(700),pacount varchar(700),sacount varchar(700),hdate varchar(700),payment varchar(700),agent varchar(700),a_percent varchar(700),pro varchar(700), taa01 varchar (700) ,taa02 varchar (700) ,taa03 varchar (700) ,taa04 varchar (700),taa05 varchar (700),taa06 varchar (700),taa07 varchar (700),taa08 varchar (700),taa09 varchar (700),taa10 varchar (700),taa11 varchar (700),taa12 varchar (700),taa13 varchar (700),taa14 varchar (700),taa15 varchar (700),taa16 varchar (700),taa17 varchar (700),taa18 varchar (700),taa19 varchar (700),taa20 varchar (700),taa21 varchar (700),taa22 varchar (700),taa23 varchar (700) ,taa24 varchar (700) ,taa25 varchar (700)  ,taa26 varchar (700) ,taa27 varchar (700)  ,taa28 varchar (700) ,taa29 varchar (700) ,taa30 varchar (700) ,taa31 varchar (700) ,taa32 varchar (700)  ,taa33 varchar (700)  ,taa34 varchar (700),taa35 varchar (700),taa36 varchar (700)  ,taa37 varchar (700) ,taa38 varchar (700)  ,taa39 varchar (700)  ,taa40 varchar (700)  ,taa41 varchar (700),taa42 varchar (700) , taa43 varchar (700),taa44 varchar (700),taa45 varchar (700),taa46 varchar (700),taa47 varchar (700),taa48 varchar (700),taa49 varchar (700),taa50 varchar (700), taa51 varchar (700) ,taa52 varchar (700) ,taa53 varchar (700) ,taa54 varchar (700),taa55 varchar (700),taa56 varchar (700),taa57 varchar (700),taa58 varchar (700),taa59 varchar (700),taa60 varchar (700),taa61 varchar (700),taa62 varchar (700),taa63 varchar (700),taa64 varchar (700),taa65 varchar (700),taa66 varchar (700),taa67 varchar (700),taa68 varchar (700),taa69 varchar (700),taa70 varchar (700),taa71 varchar (700),taa72 varchar (700),taa73 varchar (700) ,taa74 varchar (700) ,taa75 varchar (700) ,taa76 varchar (700) ,taa77 varchar (700)  ,taa78 varchar (700) ,taa79 varchar (700) ,taa80 varchar (700) ,taa81 varchar (700) ,taa82 varchar (700)  ,taa83 varchar (700)  ,taa84 varchar (700),taa85 varchar (700),taa86 varchar (700)  ,taa87 varchar (700) ,taa88 varchar (700)  ,taa89 varchar (700)  ,taa90 varchar (700)  ,taa91 varchar (700),taa92 varchar (700) , taa93 varchar (700),taa94 varchar (700),taa95 varchar (700),taa96 varchar (700),taa97 varchar (700),taa98 varchar (700),taa99 varchar (700),taa100 varchar (700), taa101 varchar (700) ,taa102 varchar (700) ,taa103 varchar (700) ,taa104 varchar (700),taa105 varchar (700),taa106 varchar (700),taa107 varchar (700),taa108 varchar (700),taa109 varchar (700),taa110 varchar (700))"
            dCmd.ExecuteNonQuery()
        Catch ex As Exception
            ' As in every method here, the error surfaces only as a message box; the caller
            ' carries on regardless.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1211")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Creates a five-column table: serial plus ename, eevent, edeclaration and edate, all
    ''' varchar(MAX).
    ''' </summary>
    Public Sub insert_table30(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim dCmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' With serial as the only key, nothing stops two rows with identical ename, eevent and
            ' edate; duplicates are told apart only by their serial numbers.
            dCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, ename varchar(MAX), eevent varchar(MAX), edeclaration varchar(MAX),edate varchar(MAX))"
            dCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1212")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Creates a six-column table: serial plus dtime, ddate, dtext, dstat and dname, all
    ''' varchar(MAX).
    ''' </summary>
    Public Sub insert_table32(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim dCmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' dtime and ddate are separate text columns, so ordering by moment needs both in the
            ' ORDER BY, ddate first, and each kept in a fixed sortable text form.
            dCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, dtime varchar(MAX), ddate varchar(MAX), dtext varchar(MAX), dstat varchar(MAX), dname varchar(MAX))"
            dCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1213")
        Finally
            ' Closing here lets each call start from a fresh connection, since every method opens
            ' its own new SqlConnection at the top.
            oCmd.Connection.Close()
        End Try
    End Sub


#End Region

End Class
