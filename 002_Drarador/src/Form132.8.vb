' Creates SQL Server tables with fixed column layouts, one layout per method, and each method
' takes only the new table's name. Every method takes the same path. It replaces the shared oCmd
' field with a fresh command on a new connection built from CSUD, and builds a second command on
' that connection. It then opens the connection, runs one CREATE TABLE statement with the result
' of QuoteTableName in the name slot, and closes the connection in Finally. Failures, including a
' name that already exists, are shown in a message box and swallowed, so callers get no result or
' exception to check. Every layout begins with the same auto-numbered serial primary key.
Imports System.Data.SqlClient
Partial Public Class Form132
    Inherits System.Windows.Forms.Form

#Region "Sub Insert Table"

    ''' <summary>
    ''' Creates serial plus nine columns: the six columns of insert_table161, then bnumber, kind and
    ''' mrk. Besides serial, snum is the only int column, so gsum and the other varchar columns hold
    ''' text, and a query that computes with them must convert them first.
    ''' </summary>
    Sub insert_table611(ByVal table_name As String)
        ' Each call replaces the shared oCmd field, so after this method returns, oCmd refers to
        ' this method's command and connection until another creator runs.
        oCmd = New SqlCommand()
        ' A new connection is built on every call from CSUD, so no connection stays open between
        ' calls.
        oCmd.Connection = New SqlConnection(CSUD)
        ' myComm carries the statement, while oCmd only lends its connection. Both refer to the
        ' same connection object, so closing oCmd.Connection in Finally also ends the connection
        ' myComm used.
        Dim myComm As New SqlCommand("", oCmd.Connection)

        Try
            ' Open is inside Try, so a bad connection string or an unreachable server reaches the
            ' Catch below instead of propagating to the caller.
            oCmd.Connection.Open()
            ' For a table name x, the text starts with "create table ", then the value
            ' QuoteTableName returns for x, then "(serial int not null Identity (1,1) primary
            ' key,deb varchar (50),...". Identity (1,1) numbers rows 1, 2, 3 and so on, so inserts
            ' must leave serial out of their column list. Every fragment except the last ends with
            ' a comma, so a new column needs a comma on the fragment before it, or the statement
            ' fails to parse.
            myComm.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key," & _
                                                                 "deb varchar (50)," & _
                                                                 "acount varchar (150)," & _
                                                                 "decl varchar (300)," & _
                                                                 "gsum varchar (50)," & _
                                                                 "scom varchar (150)," & _
                                                                 "snum int," & _
                                                                 "bnumber varchar (30)," & _
                                                                 "kind varchar (50)," & _
                                                                 " mrk varchar (50)" & _
                                                                 ")"
            ' If a table with this name already exists, SQL Server raises an error here and the
            ' existing table is left untouched.
            myComm.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown and not rethrown, so the caller carries on as though the table
            ' exists. The code after the dash in the title is different for each method, so the
            ' message shows which layout failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1231")
        Finally
            ' Finally runs whether or not Open succeeded. Calling Close on a SqlConnection that
            ' never opened does nothing, so this step adds no error of its own.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates serial plus six columns, deb, acount, decl, gsum, scom and snum. This is
    ''' insert_table611's layout without its last three columns.
    ''' </summary>
    Sub insert_table161(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim myComm As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' The last fragment, "snum int", has no trailing comma, so the closing parenthesis can
            ' follow it directly. Appending a column means adding that comma first.
            myComm.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key," & _
                                                                 "deb varchar (50)," & _
                                                                 "acount varchar (150)," & _
                                                                 "decl varchar (300)," & _
                                                                 "gsum varchar (50)," & _
                                                                 "scom varchar (150)," & _
                                                                 "snum int" & _
                                                                 ")"
            ' The whole statement either creates the full table or nothing, so a failure leaves no
            ' half-built table behind.
            myComm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1232")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates serial, an int column bar, and nine varchar(1200) columns from name to hist02, all
    ''' of them nullable.
    ''' </summary>
    Sub insert_table163(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim myComm As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' Each varchar(1200) column caps a value at 1200 characters. With default connection
            ' settings, SQL Server rejects a longer value with a truncation error instead of
            ' cutting it short.
            myComm.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key," & _
                                                                 "bar int, " & _
                                                                 "name varchar (1200)," & _
                                                                 "number varchar (1200)," & _
                                                                 "employee varchar (1200)," & _
                                                                 "bname varchar (1200)," & _
                                                                 "gname varchar (1200)," & _
                                                                 "name1 varchar (1200)," & _
                                                                 "kind_m varchar (1200)," & _
                                                                 "hist01 varchar (1200)," & _
                                                                 "hist02 varchar (1200)" & _
                                                                 ")"
            myComm.ExecuteNonQuery()
        Catch ex As Exception
            ' As in the other methods, a caller cannot tell this failure from success, apart from
            ' the message the user sees.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1233")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates serial plus twenty columns, mklfa1 to mklfa20. mklfa1 and mklfa3 are int, and the
    ''' other eighteen are varchar(350).
    ''' </summary>
    Sub insert_table64(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim myComm As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' Values written to mklfa1 or mklfa3 must convert to whole numbers, so text such as
            ' "12a" makes the insert fail. The varchar columns accept any text up to 350
            ' characters.
            myComm.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key," & _
                                                                 "mklfa1 int, " & _
                                                                  "mklfa2 varchar (350)," & _
                                                                       "mklfa3 int," & _
                                                                          "mklfa4 varchar (350)," & _
                                                                          "mklfa5 varchar (350)," & _
                                                                          "mklfa6 varchar (350)," & _
                                                                       "mklfa7 varchar (350)," & _
                                                                       "mklfa8 varchar (350)," & _
                                                                       "mklfa9 varchar (350)," & _
                                                                        "mklfa10 varchar (350)," & _
                                                                        "mklfa11 varchar (350)," & _
                                                                        "mklfa12 varchar (350)," & _
                                                                            "mklfa13 varchar (350)," & _
                                                                            "mklfa14 varchar (350)," & _
                                                                            "mklfa15 varchar (350)," & _
                                                                            "mklfa16 varchar (350)," & _
                                                                            "mklfa17 varchar (350)," & _
                                                                            "mklfa18 varchar (350)," & _
                                                                            "mklfa19 varchar (350)," & _
                                                                            "mklfa20 varchar (350)" & _
                                                                 ")"
            ' Every column except serial is nullable, so an insert can name any subset of the
            ' twenty columns.
            myComm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1977")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates serial plus ten columns: eight varchar columns from mat_pro to gsum_pro, then scom
    ''' varchar(150) and snum int. The last two have the same types as in insert_table161 and
    ''' insert_table611.
    ''' </summary>
    Sub insert_table62(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim myComm As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' " stor_pro" has a leading space inside the string. SQL Server skips whitespace
            ' between tokens, so the column is still named stor_pro, and the same goes for " mrk"
            ' in insert_table611.
            myComm.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key ," & _
                                                                 "mat_pro varchar (150)," & _
                                                                 "amo_pro varchar (50)," & _
                                                                 "unite_pro varchar (50)," & _
                                                                 "per_amo varchar (50)," & _
                                                                 "med_pro varchar (50)," & _
                                                                 "sum_pro varchar (50)," & _
                                                                 " stor_pro varchar (50)," & _
                                                                 "gsum_pro varchar (50)," & _
                                                                 "scom varchar (150)," & _
                                                                 "snum int" & _
                                                                 ")"
            ' Rows inserted later get serial values starting from 1 in each table created here,
            ' because every table has its own identity counter.
            myComm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1234")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates insert_table62's layout with bnumber varchar(30) added as the eleventh column after
    ''' serial, in the same way insert_table611 extends insert_table161 with bnumber.
    ''' </summary>
    Sub insert_table622(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim myComm As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' Only the end differs from insert_table62: "snum int" now ends with a comma, and "
            ' bnumber varchar (30)" closes the column list.
            myComm.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key ," & _
                                                                 "mat_pro varchar (150)," & _
                                                                 "amo_pro varchar (50)," & _
                                                                 "unite_pro varchar (50)," & _
                                                                 "per_amo varchar (50)," & _
                                                                 "med_pro varchar (50)," & _
                                                                 "sum_pro varchar (50)," & _
                                                                 " stor_pro varchar (50)," & _
                                                                 "gsum_pro varchar (50)," & _
                                                                 "scom varchar (150)," & _
                                                                 "snum int," & _
                                                                 " bnumber varchar (30)" & _
                                                                 ")"
            myComm.ExecuteNonQuery()
        Catch ex As Exception
            ' This title code sets the message apart from insert_table62's, even though the two
            ' layouts differ by only one column.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1235")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates serial plus four varchar(300) columns, tot1 to tot4. All four are nullable, so an
    ''' insert may supply any of them or none.
    ''' </summary>
    Sub insert_table623(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim myComm As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            myComm.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key ," & _
                                                                 "tot1 varchar (300)," & _
                                                                 "tot2 varchar (300)," & _
                                                                 "tot3 varchar (300)," & _
                                                                 "tot4 varchar (300)" & _
                                                                 ")"
            ' With no column marked not null besides serial, inserting a row with only default
            ' values is also accepted.
            myComm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1236")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates serial plus twenty varchar(300) columns, strmov1 to strmov20, and declares every one
    ''' of them not null.
    ''' </summary>
    Sub insert_table_d011(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim myComm As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' None of the twenty columns has a default and all are not null, so each insert must
            ' give a non-null value for every one of them. Otherwise SQL Server rejects the whole
            ' row.
            myComm.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key," & _
                                                                 "strmov1 varchar (300) not null," & _
                                                                 "strmov2 varchar (300) not null," & _
                                                                 "strmov3 varchar (300) not null," & _
                                                                 "strmov4 varchar (300) not null," & _
                                                                 "strmov5 varchar (300) not null," & _
                                                                 "strmov6 varchar (300) not null," & _
                                                                 "strmov7 varchar (300) not null," & _
                                                                 "strmov8 varchar (300) not null," & _
                                                                 "strmov9 varchar (300) not null," & _
                                                                 "strmov10 varchar (300) not null," & _
                                                                 "strmov11 varchar (300) not null," & _
                                                                 "strmov12 varchar (300) not null," & _
                                                                 "strmov13 varchar (300) not null," & _
                                                                 "strmov14 varchar (300) not null," & _
                                                                 "strmov15 varchar (300) not null," & _
                                                                 "strmov16 varchar (300) not null," & _
                                                                 "strmov17 varchar (300) not null," & _
                                                                 "strmov18 varchar (300) not null," & _
                                                                 "strmov19 varchar (300) not null," & _
                                                                 "strmov20 varchar (300) not null" & _
                                                                 ")"
            myComm.ExecuteNonQuery()
        Catch ex As Exception
            ' The failure path matches the other methods: a message box, no rethrow, and the
            ' connection closed in Finally.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1237")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates serial, an image column photo for binary data, and two varchar(1200) columns, txt
    ''' and txtx. The layout is the same as insert_table_phaka, and the two methods differ only in
    ''' the code in their error title.
    ''' </summary>
    Sub insert_table_phcar(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim myComm As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' The image type holds variable-length binary data of up to 2 GB, so values for photo
            ' are bytes rather than text. All three columns are nullable, so a row can hold text
            ' without a photo.
            myComm.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key," & _
                                                                 " photo image ," & _
                                                                 " txt varchar (1200)," & _
                                                                 " txtx varchar (1200)" & _
                                                                 ")"
            myComm.ExecuteNonQuery()
        Catch ex As Exception
            ' A2274 here and A2275 in insert_table_phaka are the only way to tell which of the two
            ' identical creators reported an error.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2274")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds exactly the same columns and types as insert_table_phaka's twin insert_table_phcar,
    ''' so tables from either method can be read by the same column list.
    ''' </summary>
    Sub insert_table_phaka(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim myComm As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            myComm.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key," & _
                                                                 " photo image ," & _
                                                                 " txt varchar (1200)," & _
                                                                 " txtx varchar (1200)" & _
                                                                 ")"
            ' As in every method here, myComm runs on the connection that oCmd.Connection opened
            ' above, and that connection is closed in Finally.
            myComm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2275")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates serial plus fifty columns, taa01 to taa50, where taa14 is int and the rest are
    ''' varchar(1200). Nineteen of them are not null: taa01 to taa03, taa23 to taa33 and taa36 to
    ''' taa40. An insert must fill at least these nineteen, and the other thirty-one may be left out
    ''' and become NULL.
    ''' </summary>
    Sub insert_table231_6(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim myComm As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' Stray spaces, such as the one before the comma in "not null ," and the padding in
            ' "taa42 varchar (1200) , ", are ignored by the SQL parser and change nothing in the
            ' table. The comma rule still applies to the final "taa50" fragment, which must end
            ' without one.
            myComm.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key," & _
                                                                 " taa01 varchar (1200) not null," & _
                                                                 "taa02 varchar (1200) not null," & _
                                                                 "taa03 varchar (1200) not null," & _
                                                                 "taa04 varchar (1200)," & _
                                                                 "taa05 varchar (1200)," & _
                                                                 "taa06 varchar (1200)," & _
                                                                 "taa07 varchar (1200)," & _
                                                                 "taa08 varchar (1200)," & _
                                                                 "taa09 varchar (1200)," & _
                                                                 "taa10 varchar (1200)," & _
                                                                 "taa11 varchar (1200)," & _
                                                                 "taa12 varchar (1200)," & _
                                                                 "taa13 varchar (1200)," & _
                                                                 "taa14 int," & _
                                                                 "taa15 varchar (1200)," & _
                                                                 "taa16 varchar (1200)," & _
                                                                 "taa17 varchar (1200)," & _
                                                                 "taa18 varchar (1200)," & _
                                                                 "taa19 varchar (1200)," & _
                                                                 "taa20 varchar (1200)," & _
                                                                 "taa21 varchar (1200)," & _
                                                                 "taa22 varchar (1200)," & _
                                                                 "taa23 varchar (1200) not null," & _
                                                                 "taa24 varchar (1200) not null," & _
                                                                 "taa25 varchar (1200) not null ," & _
                                                                 "taa26 varchar (1200) not null," & _
                                                                 "taa27 varchar (1200) not null ," & _
                                                                 "taa28 varchar (1200) not null," & _
                                                                 "taa29 varchar (1200) not null," & _
                                                                 "taa30 varchar (1200) not null," & _
                                                                 "taa31 varchar (1200) not null," & _
                                                                 "taa32 varchar (1200) not null ," & _
                                                                 "taa33 varchar (1200) not null ," & _
                                                                 "taa34 varchar (1200)," & _
                                                                 "taa35 varchar (1200)," & _
                                                                 "taa36 varchar (1200) not null ," & _
                                                                 "taa37 varchar (1200) not null," & _
                                                                 "taa38 varchar (1200) not null ," & _
                                                                 "taa39 varchar (1200) not null ," & _
                                                                 "taa40 varchar (1200) not null ," & _
                                                                 "taa41 varchar (1200)," & _
                                                                 "taa42 varchar (1200) , " & _
                                                                 "taa43 varchar (1200)," & _
                                                                 "taa44 varchar (1200)," & _
                                                                 "taa45 varchar (1200)," & _
                                                                 "taa46 varchar (1200)," & _
                                                                 "taa47 varchar (1200)," & _
                                                                 "taa48 varchar (1200)," & _
                                                                 "taa49 varchar (1200)," & _
                                                                 "taa50 varchar (1200)" & _
                                                                 ")"
            ' CREATE TABLE is a single statement, so if any of the fifty definitions is rejected,
            ' no table is created at all.
            myComm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2320")
        Finally
            ' The connection is closed on both success and failure, so repeated calls, even ones
            ' that fail, do not leave connections open.
            oCmd.Connection.Close()
        End Try
    End Sub

#End Region
End Class
