' Creates SQL Server tables on demand and deletes rows from a named table. Each insert_table
' method opens its own connection from CSQD and runs one CREATE TABLE statement. The column layout
' is fixed in the method and the table name comes from the caller. The connection is then closed
' in Finally. delet_record100 follows the same open, execute, close path but connects through CSDD
' and runs a DELETE with a parameterized value. Every method reassigns the shared oCmd field and
' reports errors in a message box instead of throwing, so callers get no signal that a call
' failed.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO
Imports DevComponents.DotNetBar
Imports System.Windows.Forms
Imports System.IO.Ports

Partial Public Class Form132
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a table keyed by the identity column serial, which starts at 1 and rises by 1, so
    ''' inserts must leave serial out. All other columns are nullable varchar, so dates, amounts and
    ''' prices are stored and compared as text: "10" sorts before "9". Asking for a table name that
    ''' already exists raises an error that ends in the message box and leaves the existing table as
    ''' it was.
    ''' </summary>
    Sub insert_table35(ByVal table_name As String)
        ' oCmd only carries the new connection here; the statement itself runs through cmd, which
        ' is bound to that same connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' table_name is joined into the DDL text as given, so it must already be a valid SQL
            ' Server identifier, bracketed if it holds spaces. Widths are hard limits: bnumber
            ' takes at most 5 characters, so "12345" fits and "123456" makes a later insert fail
            ' with a truncation error. bdate's 10 characters fit a yyyy/MM/dd string exactly.
            cmd.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, " & _
                               " material varchar (100)," & _
                               " bkind varchar (15)," & _
                               " bnumber varchar (5)," & _
                               " bdate varchar (10)," & _
                               " amo  varchar (10)," & _
                               "unite  varchar (50)," & _
                               " ppu varchar (15)," & _
                               " cdraw1 varchar (50)," & _
                               " cdraw2 varchar (50)" & _
                               ") ")
            ' For DDL, ExecuteNonQuery returns -1, so its result is not read; success shows only
            ' as the absence of an exception.
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors from Open or from CREATE TABLE end here and are not rethrown, so a caller
            ' that goes on to insert into the table meets the failure again at that point.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1173")
        Finally
            ' Close runs whether or not Open succeeded; closing a connection that never opened
            ' does nothing, so both paths end with the connection released.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same open, create, close pattern as insert_table35 with a four-column layout.
    ''' bnumber and nbnumber are both 20-character text, so a 10-digit number such as 1234567890
    ''' fits as its string.
    ''' </summary>
    Sub insert_table46(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, " & _
                               " material varchar (100)," & _
                               " amount varchar (20)," & _
                               " bnumber varchar (20)," & _
                               " nbnumber varchar (20)" & _
                               ") ")
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1174")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lays out snumber, material, amo, unite and nine parallel price columns, price1 to price9,
    ''' all nullable text. A price slot left out of an insert is stored as NULL, not 0.
    ''' </summary>
    Sub insert_table47(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' material allows 300 characters here against 100 in insert_table35, so material
            ' values copied from that table fit, but values of 101 to 300 characters cannot move
            ' the other way.
            cmd.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, " & _
                               "snumber varchar (10)," & _
                               "  material varchar (300)," & _
                               " amo varchar (20)," & _
                               " unite varchar (30)," & _
                               " price1 varchar (30)," & _
                               " price2 varchar (30)," & _
                               " price3 varchar (30)," & _
                               " price4 varchar (30)," & _
                               " price5 varchar (30)," & _
                               " price6 varchar (30)," & _
                               " price7 varchar (30)," & _
                               " price8 varchar (30)," & _
                               " price9 varchar (30)" & _
                               ") ")
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1175")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The key column here is serial1, not serial, so queries written for the serial-keyed tables
    ''' must name the key differently. The eight name columns are nullable 100-character text.
    ''' </summary>
    Sub insert_table115(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = ("create table " & table_name & "(serial1 int not null Identity (1,1) primary key, " & _
                               "name1 varchar (100)," & _
                               "  name2 varchar (100)," & _
                               " name3 varchar (100)," & _
                               "  name4 varchar (100)," & _
                               " name5 varchar (100)," & _
                               " name6 varchar (100) ," & _
                               " name7 varchar (100)," & _
                               " name8 varchar (100)" & _
                               " )")
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1176")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' All ten strmovq columns are NOT NULL, so every insert must supply all ten. An empty string
    ''' passes the check, while a missing value or DBNull makes the whole insert fail.
    ''' </summary>
    Sub insert_table_q01(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
                               "strmovq1 varchar (300) not null," & _
                               "strmovq2 varchar (300) not null," & _
                               "strmovq3 varchar (300) not null," & _
                               "strmovq4 varchar (300) not null," & _
                               "strmovq5 varchar (300) not null," & _
                               "strmovq6 varchar (300) not null," & _
                               "strmovq7 varchar (300) not null," & _
                               "strmovq8 varchar (300) not null," & _
                               "strmovq9 varchar (300) not null," & _
                               "strmovq10 varchar (300) not null)")
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1177")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same rule as insert_table_q01 but with twenty required quia columns, each capped
    ''' at 300 characters.
    ''' </summary>
    Sub insert_table_q02(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
                               "quia1 varchar (300) not null," & _
                               "quia2 varchar (300) not null," & _
                               "quia3 varchar (300) not null," & _
                               "quia4 varchar (300) not null," & _
                               "quia5 varchar (300) not null," & _
                               "quia6 varchar (300) not null," & _
                               "quia7 varchar (300) not null," & _
                               "quia8 varchar (300) not null," & _
                               "quia9 varchar (300) not null," & _
                               "quia10 varchar (300) not null," & _
                               "quia11 varchar (300) not null," & _
                               "quia12 varchar (300) not null," & _
                               "quia13 varchar (300) not null," & _
                               "quia14 varchar (300) not null," & _
                               "quia15 varchar (300) not null," & _
                               "quia16 varchar (300) not null," & _
                               "quia17 varchar (300) not null," & _
                               "quia18 varchar (300) not null," & _
                               "quia19 varchar (300) not null," & _
                               "quia20 varchar (300) not null)")
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1177")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Sub delet_record100(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        ' Only this method connects with CSDD, while the create methods use CSQD, so the table
        ' being deleted from must exist on the CSDD database.
        oCmd.Connection = New SqlClient.SqlConnection(CSDD)
        Try
            oCmd.Connection.Open()
            Dim sql As String
            sql = "delete from " & table_name & " where " & t1 & " = @t2"
            Dim cmd = New SqlCommand(sql, oCmd.Connection)
            ' A Nothing t2 becomes an empty string, so the filter matches rows holding '' and
            ' never rows where t1 is NULL, since NULL = '' is not true in SQL. AddWithValue sends
            ' the string as nvarchar, so on an int column SQL Server converts it, and a
            ' non-numeric t2 raises a conversion error.
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            ' The affected-row count is discarded, so deleting no rows looks the same to the
            ' caller as deleting many.
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1283")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Unlike most layouts here, sum1 to sum8 are decimal(18,8): 10 digits before the point and 8
    ''' after. 1234567890.12345678 has the largest shape that fits, and 12345678901 overflows the
    ''' insert. acount is the only required column.
    ''' </summary>
    Sub insert_table11(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, " & _
                               "acount varchar (300) not null," & _
                               " sum1 decimal (18,8)," & _
                               " sum2 decimal (18,8)," & _
                               " sum3 decimal (18,8)," & _
                               " sum4 decimal (18,8)," & _
                               " sum5 decimal (18,8) ," & _
                               " sum6 decimal (18,8)," & _
                               " sum7 decimal (18,8)," & _
                               " sum8 decimal (18,8)" & _
                               ")")
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1140")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Has the same shape as insert_table11, but the eight deb columns are nullable text. Debit
    ''' figures are therefore stored as strings and must be converted before any arithmetic.
    ''' </summary>
    Sub insert_table12(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, " & _
                               "acount varchar (300) not null," & _
                               " deb1 varchar (300)," & _
                               "  deb2 varchar (300)," & _
                               " deb3 varchar (300)," & _
                               "  deb4 varchar (300)," & _
                               " deb5 varchar (300)," & _
                               " deb6 varchar (300)," & _
                               " deb7 varchar (300)," & _
                               " deb8 varchar (300)" & _
                               ")")
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1141")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Uses serial1 and acount1 as key and account names, matching the credit half of
    ''' insert_table14 rather than insert_table12. Code that reads both layouts must switch column
    ''' names.
    ''' </summary>
    Sub insert_table13(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = ("create table " & table_name & "(serial1 int not null Identity (1,1) primary key, " & _
                               "acount1 varchar (300) not null," & _
                               " cre1 varchar (300)," & _
                               "  cre2 varchar (300)," & _
                               " cre3 varchar (300)," & _
                               "  cre4 varchar (300)," & _
                               " cre5 varchar (300)," & _
                               " cre6 varchar (300)," & _
                               " cre7 varchar (300)," & _
                               " cre8 varchar (300)" & _
                               ")")
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1142")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Puts a debit block and a credit block side by side in one row: acount1 with deb1 to deb8,
    ''' then acount2 with cre1 to cre8. Both account columns are NOT NULL, so a row with only a
    ''' debit side still needs an acount2 value, at least an empty string.
    ''' </summary>
    Sub insert_table14(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, " & _
                               "acount1 varchar (300) not null," & _
                               " deb1 varchar (300)," & _
                               "  deb2 varchar (300)," & _
                               " deb3 varchar (300)," & _
                               "  deb4 varchar (300)," & _
                               " deb5 varchar (300)," & _
                               " deb6 varchar (300)," & _
                               " deb7 varchar (300)," & _
                               " deb8 varchar (300)," & _
                               " acount2 varchar (300) not null," & _
                               " cre1 varchar (300)," & _
                               "  cre2 varchar (300)," & _
                               " cre3 varchar (300)," & _
                               "  cre4 varchar (300)," & _
                               " cre5 varchar (300)," & _
                               " cre6 varchar (300)," & _
                               " cre7 varchar (300)," & _
                               " cre8 varchar (300)" & _
                               ")")
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1143")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The key column is serial2. Every other column, including fdate, edate and camount, is
    ''' nullable 300-character text. Range filters on the date columns therefore compare strings and
    ''' order correctly only when the stored format sorts lexically.
    ''' </summary>
    Sub insert_table15(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = ("create table " & table_name & "(serial2 int not null Identity (1,1) primary key, " & _
                               "bal1 varchar (300)," & _
                               "  bal2 varchar (300)," & _
                               " bal3 varchar (300)," & _
                               "  qkind varchar (300)," & _
                               " fdate varchar (300)," & _
                               " edate varchar (300) ," & _
                               " acount varchar (300)," & _
                               " cdat varchar (300)," & _
                               " camount varchar (300)" & _
                               " )")
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1144")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Extends the insert_table15 layout from three to eight bal columns. The serial2 key and the
    ''' six trailing columns are the same, so rows differ from that table only by bal4 to bal8.
    ''' </summary>
    Sub insert_table_rh6(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = ("create table " & table_name & "(serial2 int not null Identity (1,1) primary key, " & _
                               "bal1 varchar (300)," & _
                               "  bal2 varchar (300)," & _
                               " bal3 varchar (300)," & _
                               " bal4 varchar (300)," & _
                               " bal5 varchar (300)," & _
                               " bal6 varchar (300)," & _
                               " bal7 varchar (300)," & _
                               " bal8 varchar (300) ," & _
                               " qkind varchar (300)," & _
                               " fdate varchar (300)," & _
                               " edate varchar (300) ," & _
                               " acount varchar (300)," & _
                               " cdat varchar (300)," & _
                               " camount varchar (300)" & _
                               " )")
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1145")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Mixes types: debt, credit and the money columns are decimal(18,8), bnumber is int, and
    ''' declaration and dedate are text. Six columns are NOT NULL (bnumber, dbalance, mname, ppu,
    ''' msum, amount), so each insert must supply all of them, while debt and credit may stay NULL.
    ''' </summary>
    Sub insert_table16(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' mname holds at most 50 characters, and a decimal(18,8) column such as ppu rejects
            ' values with more than 10 digits before the point.
            cmd.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, " & _
                               "debt decimal (18,8)," & _
                               " credit decimal (18,8)," & _
                               " declaration varchar (300)," & _
                               " dedate varchar (300)," & _
                               " bnumber int not null," & _
                               " dbalance decimal (18,8) not null," & _
                               " mname varchar (50) not null," & _
                               " ppu decimal (18,8) not null," & _
                               " msum decimal (18,8) not null," & _
                               " amount decimal (18,8) not null" & _
                               ")")
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1146")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Carries the first six column names of insert_table16, but all as nullable text, plus three
    ''' tebook columns. Values moved from an insert_table16 row therefore arrive in string form, and
    ''' bnumber is no longer checked as an int.
    ''' </summary>
    Sub insert_table17(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, " & _
                               "debt varchar (300)," & _
                               " credit varchar (300)," & _
                               " declaration varchar (300)," & _
                               " dedate varchar (300)," & _
                               " bnumber varchar (300)," & _
                               " dbalance varchar (300)," & _
                               "tebook1 varchar (300)," & _
                               "tebook2 varchar (300)," & _
                               "tebook3 varchar (300)" & _
                               ")")
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1147")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
