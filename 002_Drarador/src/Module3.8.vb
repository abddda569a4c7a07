' Creates SQL Server tables whose names the caller supplies, with one fixed column layout per
' method. Every method replaces the module-level oCmd with a new command on a fresh connection
' built from CSUD. A second command, dlt, shares that connection and runs a single CREATE TABLE
' statement. Finally closes the connection, so afterwards oCmd is left holding a closed
' connection. The first four methods discard any error from the statement, while insert_tablee1
' shows it in a message box.
Imports System.Data.SqlClient

Partial Module Module3

    ''' <summary>
    ''' Builds a bill-line table with six numbered amo/ppu/sum groups and twenty bill text columns.
    ''' Compared with insert_table6bill2, it has no agent column and wider text limits, for example
    ''' bdate 50 instead of 10 and payway 50 instead of 5.
    ''' </summary>
    Public Sub insert_table5bill5(ByVal table_name As String)
        ' oCmd is module-level, so this assignment replaces whatever command other code last left
        ' there.
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        ' dlt borrows oCmd's connection instead of owning one, so closing oCmd.Connection also
        ' ends dlt's use of it.
        Dim dlt As New SqlCommand("", oCmd.Connection)
        ' Open is outside the Try, so a failed connection raises to the caller without reaching
        ' the Catch or Finally.
        oCmd.Connection.Open()
        Try

            ' table_name is spliced straight into the statement, so it must already be a valid SQL
            ' identifier. Each decimal (18,8) column keeps 8 fractional digits and up to 10
            ' integer digits, so its largest value is 9999999999.99999999. Identity (1,1) numbers
            ' serial from 1 in steps of 1.
            dlt.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key,bnumber varchar (30) not null,acount varchar (100) not null,material varchar (100) not null,amo1 decimal (18,8),ppu1 decimal (18,8),sum1 decimal (18,8),amo2 decimal (18,8),ppu2 decimal (18,8),sum2 decimal (18,8),amo3 decimal (18,8),ppu3 decimal (18,8),sum3 decimal (18,8),amo4 decimal (18,8),ppu4 decimal (18,8),sum4 decimal (18,8),amo5 decimal (18,8),ppu5 decimal (18,8),sum5 decimal (18,8),amo6 decimal (18,8),ppu6 decimal (18,8),sum6 decimal (18,8),kind int,a_out decimal (18,8) not null,a_in decimal (18,8) not null,ppu  decimal (18,8) not null ,s_house varchar (50) not null,discount decimal (18,8) not null ,c_amount decimal (18,8) not null,bdate varchar (50) not null,payway varchar (50) not null,bkind varchar (50) not null,price  decimal (18,8) not null ,mmed  decimal (18,8) not null ,declaration varchar (300),scubnum varchar (50),fdiscount decimal (18,8) not null ,diskind int not null,msum decimal (18,8) not null ,profit decimal (18,8) not null ,transport decimal (18,8) not null ,place varchar (50),amo decimal (18,8) ,unite varchar (50),bname varchar (50),brank int,perprof varchar (50),gprof varchar (50),lpay varchar (50),lsel varchar (50),aco_bal varchar (50),opp_aco varchar (100),carde varchar(MAX),m_center varchar (100),m_discount varchar (100),m_tran varchar (100),v_end varchar (50), orderz int ,bill1 varchar (200),bill2 varchar (200),bill3 varchar (200),bill4 varchar (200),bill5 varchar (200),bill6 varchar (200),bill7 varchar (200),bill8 varchar (200),bill9 varchar (200),bill10 varchar (200),bill11 varchar (200),bill12 varchar (200),bill13 varchar (200),bill14 varchar (200),bill15 varchar (200),bill16 varchar (200),bill17 varchar (200),bill18 varchar (200),bill19 varchar (200),bill20 varchar (200))"
            dlt.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            ' Runs on both success and a swallowed error, so the connection is released even when
            ' the table already exists and CREATE fails.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same structure as insert_table5bill5, but its column list adds agent and uses tighter text
    ''' limits such as scubnum 20 and unite 15.
    ''' </summary>
    Public Sub insert_table6bill2(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim dlt As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try

            ' Any SQL error, including an existing table of this name, is caught and ignored, so a
            ' repeated call leaves the existing table unchanged and reports nothing.
            dlt.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key,bnumber varchar (30) not null,acount varchar (100) not null,material varchar (100) not null,amo1 decimal (18,8),ppu1 decimal (18,8),sum1 decimal (18,8),amo2 decimal (18,8),ppu2 decimal (18,8),sum2 decimal (18,8),amo3 decimal (18,8),ppu3 decimal (18,8),sum3 decimal (18,8),amo4 decimal (18,8),ppu4 decimal (18,8),sum4 decimal (18,8),amo5 decimal (18,8),ppu5 decimal (18,8),sum5 decimal (18,8),amo6 decimal (18,8),ppu6 decimal (18,8),sum6 decimal (18,8),kind int,a_out decimal (18,8) not null,a_in decimal (18,8) not null,ppu  decimal (18,8) not null ,s_house varchar (50) not null,discount decimal (18,8) not null ,c_amount decimal (18,8) not null,bdate varchar (10) not null,payway varchar (5) not null,bkind varchar (15) not null,price  decimal (18,8) not null ,mmed  decimal (18,8) not null ,declaration varchar (300),scubnum varchar (20),fdiscount decimal (18,8) not null ,diskind int not null,msum decimal (18,8) not null ,profit decimal (18,8) not null ,transport decimal (18,8) not null ,place varchar (50),amo decimal (18,8) ,unite varchar (15),bname varchar (50),brank int,perprof varchar (20),gprof varchar (20),lpay varchar (20),lsel varchar (20),aco_bal varchar (20),opp_aco varchar (100),carde varchar(MAX),agent varchar (100),m_center varchar (100),m_discount varchar (100),m_tran varchar (100),v_end varchar (10),orderz int,bill1 varchar (200),bill2 varchar (200),bill3 varchar (200),bill4 varchar (200),bill5 varchar (200),bill6 varchar (200),bill7 varchar (200),bill8 varchar (200),bill9 varchar (200),bill10 varchar (200),bill11 varchar (200),bill12 varchar (200),bill13 varchar (200),bill14 varchar (200),bill15 varchar (200),bill16 varchar (200),bill17 varchar (200),bill18 varchar (200),bill19 varchar (200),bill20 varchar (200))"
            dlt.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a table with the same column list as insert_table6bill2, under the caller's name.
    ''' </summary>
    Public Sub insert_tabletreetable(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim dlt As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try


            ' Only the layout is created; no rows are inserted here, despite the method's name.
            dlt.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key,bnumber varchar (30) not null,acount varchar (100) not null,material varchar (100) not null,amo1 decimal (18,8),ppu1 decimal (18,8),sum1 decimal (18,8),amo2 decimal (18,8),ppu2 decimal (18,8),sum2 decimal (18,8),amo3 decimal (18,8),ppu3 decimal (18,8),sum3 decimal (18,8),amo4 decimal (18,8),ppu4 decimal (18,8),sum4 decimal (18,8),amo5 decimal (18,8),ppu5 decimal (18,8),sum5 decimal (18,8),amo6 decimal (18,8),ppu6 decimal (18,8),sum6 decimal (18,8),kind int,a_out decimal (18,8) not null,a_in decimal (18,8) not null,ppu  decimal (18,8) not null ,s_house varchar (50) not null,discount decimal (18,8) not null ,c_amount decimal (18,8) not null,bdate varchar (10) not null,payway varchar (5) not null,bkind varchar (15) not null,price  decimal (18,8) not null ,mmed  decimal (18,8) not null ,declaration varchar (300),scubnum varchar (20),fdiscount decimal (18,8) not null ,diskind int not null,msum decimal (18,8) not null ,profit decimal (18,8) not null ,transport decimal (18,8) not null ,place varchar (50),amo decimal (18,8) ,unite varchar (15),bname varchar (50),brank int,perprof varchar (20),gprof varchar (20),lpay varchar (20),lsel varchar (20),aco_bal varchar (20),opp_aco varchar (100),carde varchar(MAX),agent varchar (100),m_center varchar (100),m_discount varchar (100),m_tran varchar (100),v_end varchar (10),orderz int,bill1 varchar (200),bill2 varchar (200),bill3 varchar (200),bill4 varchar (200),bill5 varchar (200),bill6 varchar (200),bill7 varchar (200),bill8 varchar (200),bill9 varchar (200),bill10 varchar (200),bill11 varchar (200),bill12 varchar (200),bill13 varchar (200),bill14 varchar (200),bill15 varchar (200),bill16 varchar (200),bill17 varchar (200),bill18 varchar (200),bill19 varchar (200),bill20 varchar (200))"
            dlt.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a small five-column table plus the identity key; only serial has a NOT NULL
    ''' constraint.
    ''' </summary>
    Public Sub insert_table53(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim dlt As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' cnumber is the only numeric column; the other four are nullable varchar (50).
            dlt.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key,cname varchar (50),csymbol varchar (50) ,cnumber int, unite varchar (50) , unitet varchar (50))"
            dlt.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a table where every column, including debt, credit, amo and price, is varchar(MAX),
    ''' so the database does not check that values are numbers.
    ''' </summary>
    Public Sub insert_tablee1(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim dlt As New SqlCommand("", oCmd.Connection)
        Try
            ' Open sits inside the Try here, unlike the other four methods, so a connection
            ' failure is shown to the user instead of being raised to the caller.
            oCmd.Connection.Open()
            ' Only serial, acount, declaration, dedate and bkind are NOT NULL, and acunt1 to
            ' acunt20 are twenty free-text columns.
            dlt.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key,debt varchar(MAX),credit varchar(MAX),acount varchar(MAX) not null,declaration varchar(MAX) not null,dedate varchar(MAX) not null,bnumber varchar(MAX),bkind varchar(MAX) not null,bnote varchar(MAX),carde varchar(MAX), orderz varchar(MAX),amo varchar(MAX), amla  varchar(MAX), price  varchar(MAX),acunt1 varchar(MAX),acunt2 varchar(MAX),acunt3 varchar(MAX),acunt4 varchar(MAX),acunt5 varchar(MAX),acunt6 varchar(MAX),acunt7 varchar(MAX),acunt8 varchar(MAX),acunt9 varchar(MAX),acunt10 varchar(MAX),acunt11 varchar(MAX),acunt12 varchar(MAX),acunt13 varchar(MAX),acunt14 varchar(MAX),acunt15 varchar(MAX),acunt16 varchar(MAX),acunt17 varchar(MAX),acunt18 varchar(MAX),acunt19 varchar(MAX),acunt20 varchar(MAX) )"
            dlt.ExecuteNonQuery()

        Catch exm As Exception
            ' Every exception from Open or from CREATE TABLE lands here, including an existing
            ' table name, and is shown as an exclamation box titled with the module's A2607 code.
            MsgBox(exm.Message, MsgBoxStyle.Exclamation, "DorroRio - A2607")
        Finally
            ' Also reached when Open failed; SqlConnection.Close on a connection that never opened
            ' does not throw.
            oCmd.Connection.Close()
        End Try

    End Sub


End Module
