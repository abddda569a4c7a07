' Creates SQL Server tables on demand, one method per fixed column layout, with the table name
' supplied by the caller. Each method opens a new connection built from CSQD and stores it on the
' shared oCmd field. It then runs one CREATE TABLE statement through a second command on that same
' connection. Any failure is shown in a message box tagged with a code rather than passed to the
' caller, and the Finally block closes the connection either way. QuoteTableName bracket-quotes
' every name before it is joined into the statement, so callers may pass a name either bare or
' already bracketed.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Text
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Management


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a bare or already-bracketed name into one bracketed identifier, so the caller's text
    ''' cannot end the identifier early inside the concatenated DDL. Because it is called inside
    ''' each caller's Try, a Nothing name fails on name.Length and is reported in that caller's
    ''' message box rather than thrown.
    ''' </summary>
    Private Shared Function QuoteTableName(ByVal table_name As String) As String
        Dim name As String = table_name
        ' The unwrap needs at least two characters, an opening and a closing bracket. A lone "["
        ' is left as it is and comes out as "[[]".
        If name.Length > 1 AndAlso name.StartsWith("[") AndAlso name.EndsWith("]") Then
            ' Undoing the doubled closing brackets here means the escape below does not double
            ' them a second time. For example, "[a]]b]" becomes "a]]b" and then "a]b".
            name = name.Substring(1, name.Length - 2).Replace("]]", "]")
        End If
        ' Closing brackets are doubled, which is T-SQL's escape inside a bracketed identifier. For
        ' example, "a]b" becomes "[a]]b]". An already-quoted "[a]]b]" ends up the same after the
        ' unwrap above, so quoting twice gives the same result.
        Return "[" & name.Replace("]", "]]") & "]"
    End Function
    ''' <summary>
    ''' Creates a table of one text account column, a balance, last debit and last credit each with
    ''' a date, and a rate, all varchar(300) after the identity key.
    ''' </summary>
    Public Sub insert_table24(ByVal table_name As String)
        ' oCmd is a field shared with the rest of the form, so each call replaces whatever command
        ' it held. Only its Connection is used here, as the holder that the Finally block closes.
        oCmd = New SqlCommand

        ' The connection is built outside the Try, so a malformed connection string throws
        ' straight to the caller instead of reaching the message box.
        oCmd.Connection = New SqlConnection(CSQD)

        ' cmd shares oCmd's connection. It must be created after that connection is set, and it is
        ' the command that actually runs the DDL.
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            ' Opening inside the Try means an unreachable server is reported in the message box
            ' like any SQL error.
            oCmd.Connection.Open()
            ' Every data column is varchar, so balances and dates are stored as text and any
            ' arithmetic or ordering must convert them. The serial key starts at 1 and grows by 1
            ' per inserted row.
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key, acount1 varchar (300) , balance varchar (300) ,lastdebt varchar (300),date1 varchar (300) ,lastcredit varchar (300),date2 varchar (300) ,rate varchar (300) )"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' The code in the caption identifies which layout failed. Any error, including a name
            ' that is already taken, ends here, and the method returns normally.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1155")
        Finally
            ' Close runs whether or not Open succeeded. Calling Close on a connection that never
            ' opened does not throw.
            oCmd.Connection.Close()


        End Try
    End Sub

    ''' <summary>
    ''' Uses serial1 rather than serial as its key name, so queries written for the other layouts
    ''' will not find the key here. The other four columns hold a name, an amount, a unit and a
    ''' store.
    ''' </summary>
    Public Sub insert_table244(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The widths differ by column: 100 for name1 and stor, 50 for amo and unite.
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial1 int not null Identity (1,1) primary key, name1 varchar (100),  amo varchar (50), unite varchar (50),  stor varchar (100) )"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1156")
        Finally
            oCmd.Connection.Close()


        End Try

    End Sub

    ''' <summary>
    ''' Creates the widest layout: 50 hamza columns followed by 20 tba columns, 70 data columns in
    ''' total, each varchar(300), after the serial key.
    ''' </summary>
    Public Sub insert_table_h(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The column order here fixes the positional order that any INSERT without a column
            ' list must follow.
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key, hamza1 varchar (300) , hamza2 varchar (300), hamza3 varchar (300) ,hamza4 varchar (300),hamza5 varchar (300) ,hamza6 varchar (300) ,hamza7 varchar (300),hamza8 varchar (300) ,hamza9 varchar (300) ,hamza10 varchar (300)  ,hamza11 varchar (300),hamza12 varchar (300) ,hamza13 varchar (300) ,hamza14 varchar (300) ,hamza15 varchar (300) ,hamza16 varchar (300),hamza17 varchar (300),hamza18 varchar (300) ,hamza19 varchar (300) ,hamza20 varchar (300) ,hamza21 varchar (300) ,hamza22 varchar (300) ,hamza23 varchar (300) ,hamza24 varchar (300) ,hamza25 varchar (300) ,hamza26 varchar (300) ,hamza27 varchar (300) ,hamza28 varchar (300) ,hamza29 varchar (300),hamza30 varchar (300) ,hamza31 varchar (300) ,hamza32 varchar (300),hamza33 varchar (300) ,hamza34 varchar (300) ,hamza35 varchar (300) ,hamza36 varchar (300) ,hamza37 varchar (300) ,hamza38 varchar (300) ,hamza39 varchar (300) ,hamza40 varchar (300),hamza41 varchar (300),hamza42 varchar (300),hamza43 varchar (300),hamza44 varchar (300),hamza45 varchar (300),hamza46 varchar (300),hamza47 varchar (300),hamza48 varchar (300),hamza49 varchar (300),hamza50 varchar (300),tba1 varchar (300),tba2 varchar (300),tba3 varchar (300),tba4 varchar (300),tba5 varchar (300),tba6 varchar (300),tba7 varchar (300),tba8 varchar (300),tba9 varchar (300),tba10 varchar (300),tba11 varchar (300),tba12 varchar (300),tba13 varchar (300),tba14 varchar (300),tba15 varchar (300),tba16 varchar (300),tba17 varchar (300),tba18 varchar (300),tba19 varchar (300),tba20 varchar (300))"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1157")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as insert_table_h but with 30 sthade columns of varchar(300) and no tba
    ''' columns.
    ''' </summary>
    Public Sub insert_table_s(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Keeps the key name serial, unlike insert_table244 and insert_table246.
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key, sthade1 varchar (300) , sthade2 varchar (300), sthade3 varchar (300) ,sthade4 varchar (300),sthade5 varchar (300) ,sthade6 varchar (300) ,sthade7 varchar (300),sthade8 varchar (300) ,sthade9 varchar (300) ,sthade10 varchar (300)  ,sthade11 varchar (300),sthade12 varchar (300) ,sthade13 varchar (300) ,sthade14 varchar (300) ,sthade15 varchar (300) ,sthade16 varchar (300),sthade17 varchar (300),sthade18 varchar (300) ,sthade19 varchar (300) ,sthade20 varchar (300) ,sthade21 varchar (300) ,sthade22 varchar (300) ,sthade23 varchar (300) ,sthade24 varchar (300) ,sthade25 varchar (300) ,sthade26 varchar (300) ,sthade27 varchar (300) ,sthade28 varchar (300) ,sthade29 varchar (300),sthade30 varchar (300))"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1158")
        Finally
            oCmd.Connection.Close()


        End Try

    End Sub

    ''' <summary>
    ''' Every data column is varchar(MAX), so no value is cut by a width limit. The 16 columns run
    ''' from material through roro3, including a photo column stored as text.
    ''' </summary>
    Public Sub insert_table246(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Key is serial1, as in insert_table244 and insert_table115.
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial1 int not null Identity (1,1) primary key, material varchar(MAX),  ccount varchar(MAX) , amo varchar(MAX) ,ppu varchar (Max),ssum varchar(MAX),discount varchar(MAX),ddiscount varchar(MAX),de varchar(MAX),dee varchar(MAX),ta varchar(MAX),tta varchar(MAX),sser varchar(MAX), photo varchar(MAX),roro1 varchar(MAX),roro2 varchar(MAX),roro3 varchar(MAX))"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1159")
        Finally
            oCmd.Connection.Close()


        End Try

    End Sub

    ''' <summary>
    ''' A small account table with three columns: acount1 up to 50 characters, balance up to 20, and
    ''' znumber up to 10.
    ''' </summary>
    Public Sub insert_table25(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key, acount1 varchar (50) , balance varchar (20),znumber varchar (10) )"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1160")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub


    ''' <summary>
    ''' mon is the one NOT NULL data column, so every insert must supply it. The remaining columns
    ''' hold balances, debits, credits, two rates and two 10-character dates.
    ''' </summary>
    Public Sub insert_table271(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' fdat and ldat allow 10 characters, exactly the length of a date written as
            ' yyyy-mm-dd or dd/mm/yyyy.
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key, mon varchar (50) not null, fbal varchar (20), deb varchar (20), cre varchar (20), bal varchar (20) ,rat1 varchar (10),rat2 varchar (10),fdat varchar (10),ldat varchar (10))"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1161")
        Finally
            oCmd.Connection.Close()


        End Try

    End Sub


    ''' <summary>
    ''' acount1 is required here. Balance, credit and the last-debit and last-credit values are
    ''' capped at 10 characters each, so longer numeric strings will not fit.
    ''' </summary>
    Public Sub insert_table31(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key, acount1 varchar (50) not null, balance varchar (10), credit varchar (10), bover varchar (10), lastdebt varchar (10) ,date1 varchar (10),lastcredit varchar (10),date2 varchar (10))"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1162")
        Finally
            oCmd.Connection.Close()


        End Try

    End Sub
    ''' <summary>
    ''' Thirteen text columns prefixed t, plus scubnum, sized from 10 to 250 characters. tname is
    ''' the widest at 250.
    ''' </summary>
    Public Sub insert_table38(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,  tdate varchar (10), tname varchar (250),  tkind varchar (75),  tnum varchar (10),  tamo varchar (20),  tppu varchar (20),  tcamo varchar (20),  tmed varchar (20),  tpro varchar (10),  tproper varchar (100),  scubnum varchar (20),  tno varchar (20),  tplace varchar (50)) "
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1163")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub
    ''' <summary>
    ''' Holds debit and credit, a date, a 300-character declaration, amount, price per unit, sum,
    ''' bill number, discount, and three acoshow columns of 50 characters.
    ''' </summary>
    Public Sub insert_table39(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,  debt varchar (20),  credit varchar (20),  dedate varchar (10),  declaration varchar (300),  amo varchar (20),  ppu varchar (20),  msum varchar (20),  bnumber varchar (20),  disco varchar (20),acoshow1 varchar (50),acoshow2 varchar (50),acoshow3 varchar (50)) "
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1164")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub
    ''' <summary>
    ''' Eight descriptive columns followed by place1 to place25, all varchar(MAX), giving 33 data
    ''' columns after serial.
    ''' </summary>
    Public Sub insert_table361(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' As with insert_table246, MAX widths mean inserts never fail on length for this
            ' layout.
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key, numb varchar(MAX),name varchar(MAX), material varchar(MAX), amo varchar(MAX),unite varchar(MAX), place varchar(MAX), pricing varchar(MAX),sumprice varchar(MAX), place1 varchar(MAX), place2 varchar(MAX), place3 varchar(MAX), place4 varchar(MAX), place5 varchar(MAX), place6 varchar(MAX), place7 varchar(MAX), place8 varchar(MAX), place9 varchar(MAX), place10 varchar(MAX), place11 varchar(MAX), place12 varchar(MAX), place13 varchar(MAX), place14 varchar(MAX), place15 varchar(MAX), place16 varchar(MAX), place17 varchar(MAX), place18 varchar(MAX), place19 varchar(MAX), place20 varchar(MAX), place21 varchar(MAX), place22 varchar(MAX), place23 varchar(MAX), place24 varchar(MAX), place25 varchar(MAX)) "
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' This caption code is the same one insert_table39 uses, so the message alone does not
            ' tell the two layouts apart.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1164")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub
    ''' <summary>
    ''' A material table with amount, unit, lower and upper limits, and mshort. The numeric-looking
    ''' values are stored as text of up to 10 characters.
    ''' </summary>
    Public Sub insert_table37(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,  material varchar (100), amo varchar (10),unite  varchar (50), llimit varchar (10), ulimit varchar (10), mshort varchar (10)) "
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1165")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub
    ''' <summary>
    ''' orderz is the only integer data column in this layout, so values written to it must be whole
    ''' numbers or convertible to them. All other columns are varchar.
    ''' </summary>
    Public Sub insert_table40(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' declaration allows 300 characters, while price, discount, transport and profit
            ' fields allow 20 each.
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,bnumber varchar (40),acount1 varchar (100) ,bkind varchar (20) ,dedate varchar (10) ,declaration varchar (300),payway varchar (20),scubnum  varchar (20),price varchar (20) ,discount varchar (20) ,transport varchar (20) ,pronet varchar (20) ,ppercent varchar (20),pro varchar (20),orderz int)"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1166")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub
    ''' <summary>
    ''' carde is varchar(MAX), while the other ten data columns have fixed widths from 50 to 350.
    ''' </summary>
    Public Sub insert_table51(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' dedate allows 20 characters here, wider than the 10 used for dedate in
            ' insert_table39 and insert_table40.
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,debt varchar (50),credit varchar (50),acount1 varchar (200) ,declaration varchar (350),dedate varchar (20) ,bkind varchar (50),mony varchar (50),bname  varchar (100),brank varchar (50),carde varchar(MAX) )"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1167")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub

    ''' <summary>
    ''' Eighteen data columns, every one varchar(300), covering bill, account, date, amount, price,
    ''' sums, profit and discount. The list ends with proft1 to proft5.
    ''' </summary>
    Public Sub insert_table43(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,bnumber varchar (300),acount1 varchar (300),dedate varchar (300),amount varchar (300),ppu varchar (300),msum varchar (300) ,profit varchar (300),discount varchar (300),netpro varchar (300),perpro  varchar (300),kind  varchar (300),mat2  varchar (300),noo  varchar (300),proft1  varchar (300),proft2  varchar (300),proft3  varchar (300),proft4  varchar (300),proft5  varchar (300))"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1168")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub

    ''' <summary>
    ''' A four-column line table: bill number, material, amount and net profit, widths 20, 100, 20
    ''' and 20.
    ''' </summary>
    Public Sub insert_table44(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,bnumber varchar (20),material varchar (100),amount varchar (20),netpro varchar (20))"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1169")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub
    ''' <summary>
    ''' total, tprof and distotal are decimal(9) with the default scale of 0. They hold whole
    ''' numbers of at most 9 digits, while every other column is varchar(50) or narrower.
    ''' </summary>
    Public Sub insert_table433(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Because those three columns are numeric, SUM and ORDER BY work on them directly
            ' without converting text.
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,bdate varchar (50),material varchar (50),bkind varchar (50),bnumber varchar (50),acount varchar (50),amo varchar (50),unite varchar (50),lpay varchar (50),total decimal (9),tprof decimal (9),discount varchar (50),distotal decimal (9),perprofit varchar (50),mat2 varchar (30),noo varchar (20))"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1170")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub
    ''' <summary>
    ''' Links a bill number and account to a second bill number, billnum, with its net profit, using
    ''' widths 20, 100, 20 and 20.
    ''' </summary>
    Public Sub insert_table45(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,bnumber varchar (20),acount1 varchar (100),billnum varchar (20),netpro varchar (20))"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1171")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub

    ''' <summary>
    ''' Every data column is varchar(350), so material, amount, unit, bill kind, number, date and
    ''' payment way share one width.
    ''' </summary>
    Public Sub insert_table33(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key, material varchar (350), amo varchar (350), unite varchar (350), bkind varchar (350), bnumber varchar (350), bdate varchar (350), payway varchar (350))"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1172")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub

    ''' <summary>
    ''' bnumber allows only 5 characters and bkind 15, the narrowest widths for those names among
    ''' these layouts. Longer values are rejected or cut depending on the server's warning settings.
    ''' </summary>
    Public Sub insert_table35(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,  material varchar (100), bkind varchar (15), bnumber varchar (5), bdate varchar (10), amo  varchar (10),unite  varchar (50), ppu varchar (15), cdraw1 varchar (50), cdraw2 varchar (50)) "
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1173")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub

    ''' <summary>
    ''' Stores a material and amount against two bill numbers, bnumber and nbnumber, each up to 20
    ''' characters.
    ''' </summary>
    Public Sub insert_table46(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,  material varchar (100), amount varchar (20), bnumber varchar (20), nbnumber varchar (20)) "
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1174")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub

    ''' <summary>
    ''' A price list layout: snumber, material, amount and unit, followed by nine price columns of
    ''' 30 characters each.
    ''' </summary>
    Public Sub insert_table47(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key, snumber varchar (10),  material varchar (300), amo varchar (20), unite varchar (30), price1 varchar (30), price2 varchar (30), price3 varchar (30), price4 varchar (30), price5 varchar (30), price6 varchar (30), price7 varchar (30), price8 varchar (30), price9 varchar (30)) "
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1175")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub

    ''' <summary>
    ''' Key is serial1, followed by eight name columns of 100 characters each.
    ''' </summary>
    Public Sub insert_table115(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & QuoteTableName(table_name) & "(serial1 int not null Identity (1,1) primary key, name1 varchar (100),  name2 varchar (100), name3 varchar (100),  name4 varchar (100), name5 varchar (100), name6 varchar (100) , name7 varchar (100), name8 varchar (100) )"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' A1176 is the last caption code in this sequence. Insert_table39 and insert_table361
            ' share a code, so the sequence does not map one code to one method.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1176")
        Finally
            oCmd.Connection.Close()


        End Try
    End Sub

End Class
