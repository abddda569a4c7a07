' Creates SQL Server tables with fixed column layouts; each method takes a table name from the
' caller and issues one CREATE TABLE statement. Every method follows the same path: it replaces
' the form's shared oCmd with a new SqlCommand bound to a new connection built from CSUD, and runs
' the DDL through a second command on that connection. Any error is shown in a message box, and
' the connection is closed in Finally. The layouts differ in column count, width, nullability and
' a few typed columns, so the method chosen decides which columns later rows must supply. None of
' the methods returns a status, so callers learn nothing of a failure beyond the message the user
' sees.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Management
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Drawing.Text
Imports Microsoft.Reporting.WinForms
Imports JbsaPrintDataGridView

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a 129-column table: the identity key serial, 58 named columns from bnumber to orderz,
    ''' and bill1 through bill70, all varchar(MAX). Nineteen of them are NOT NULL: bnumber, acount,
    ''' material, a_out, a_in, ppu, s_house, discount, c_amount, bdate, payway, bkind, price, mmed,
    ''' fdiscount, diskind, msum, profit and transport. Any later insert must give each of these a
    ''' value, or SQL Server rejects the row.
    ''' </summary>
    Sub insert_table228(ByVal table_name As String)
        ' oCmd is a form-wide field, so any command another method left in it is discarded here.
        ' After this method returns, oCmd holds only a closed connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The DDL runs on testtable, which shares oCmd's connection, so opening and closing
        ' oCmd.Connection governs both commands. Its text stays empty until it is set inside Try.
        Dim testtable As New SqlCommand("", oCmd.Connection)
        Try


            ' Opening inside Try sends a bad connection string or an unreachable server to the
            ' same message box as a failed CREATE.
            oCmd.Connection.Open()
            ' The table name is spliced into the statement as given, so it must be a valid SQL
            ' Server identifier not already used in the target database. An existing name makes
            ' the server raise an error, which is caught below. Every column but serial is text,
            ' so amounts, prices and dates compare as strings: '10' sorts before '9'. Identity
            ' (1,1) numbers rows 1, 2, 3 in insert order, so inserts should omit serial unless
            ' IDENTITY_INSERT is switched on.
            testtable.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar(MAX) not null,acount varchar(MAX) not null,material varchar(MAX) not null,amo1 varchar(MAX),ppu1 varchar(MAX),sum1 varchar(MAX),amo2 varchar(MAX),ppu2 varchar(MAX),sum2 varchar(MAX),amo3 varchar(MAX),ppu3 varchar(MAX),sum3 varchar(MAX),amo4 varchar(MAX),ppu4 varchar(MAX),sum4 varchar(MAX),amo5 varchar(MAX),ppu5 varchar(MAX),sum5 varchar(MAX),amo6 varchar(MAX),ppu6 varchar(MAX),sum6 varchar(MAX),kind varchar(MAX),a_out varchar(MAX) not null,a_in varchar(MAX) not null,ppu varchar(MAX) not null ,s_house varchar(MAX) not null,discount varchar(MAX) not null ,c_amount varchar(MAX) not null,bdate varchar(MAX) not null,payway varchar(MAX) not null,bkind varchar(MAX) not null,price varchar(MAX) not null ,mmed varchar(MAX) not null ,declaration varchar(MAX),scubnum varchar(MAX),fdiscount varchar(MAX) not null ,diskind varchar(MAX) not null,msum varchar(MAX) not null ,profit varchar(MAX) not null ,transport varchar(MAX) not null ,place varchar(MAX),amo varchar(MAX) , unite varchar(MAX),bname varchar(MAX),brank varchar(MAX),perprof varchar(MAX),gprof varchar(MAX),lpay varchar(MAX),lsel varchar(MAX),aco_bal varchar(MAX),opp_aco varchar(MAX),carde varchar(MAX),agent varchar(MAX),m_center varchar(MAX),m_discount varchar(MAX),m_tran varchar(MAX),v_end varchar(MAX),orderz varchar(MAX),bill1 varchar(MAX),bill2 varchar(MAX),bill3 varchar(MAX),bill4 varchar(MAX),bill5 varchar(MAX),bill6 varchar(MAX),bill7 varchar(MAX),bill8 varchar(MAX),bill9 varchar(MAX),bill10 varchar(MAX),bill11 varchar(MAX),bill12 varchar(MAX),bill13 varchar(MAX),bill14 varchar(MAX),bill15 varchar(MAX),bill16 varchar(MAX),bill17 varchar(MAX),bill18 varchar(MAX),bill19 varchar(MAX),bill20 varchar(MAX),bill21 varchar(MAX),bill22 varchar(MAX),bill23 varchar(MAX),bill24 varchar(MAX),bill25 varchar(MAX),bill26 varchar(MAX),bill27 varchar(MAX),bill28 varchar(MAX),bill29 varchar(MAX),bill30 varchar(MAX),bill31 varchar(MAX),bill32 varchar(MAX),bill33 varchar(MAX),bill34 varchar(MAX),bill35 varchar(MAX),bill36 varchar(MAX),bill37 varchar(MAX),bill38 varchar(MAX),bill39 varchar(MAX),bill40 varchar(MAX),bill41 varchar(MAX),bill42 varchar(MAX),bill43 varchar(MAX),bill44 varchar(MAX),bill45 varchar(MAX),bill46 varchar(MAX),bill47 varchar(MAX),bill48 varchar(MAX),bill49 varchar(MAX),bill50 varchar(MAX),bill51 varchar(MAX),bill52 varchar(MAX),bill53 varchar(MAX),bill54 varchar(MAX),bill55 varchar(MAX),bill56 varchar(MAX),bill57 varchar(MAX),bill58 varchar(MAX),bill59 varchar(MAX),bill60 varchar(MAX),bill61 varchar(MAX),bill62 varchar(MAX),bill63 varchar(MAX),bill64 varchar(MAX),bill65 varchar(MAX),bill66 varchar(MAX),bill67 varchar(MAX),bill68 varchar(MAX),bill69 varchar(MAX),bill70 varchar(MAX))"
            ' ExecuteNonQuery returns -1 for DDL and the value is ignored; success is known only
            ' by the absence of an exception.
            testtable.ExecuteNonQuery()
        Catch ex As Exception
            ' The exception is consumed after the user sees it and the method returns normally. A
            ' caller that goes on to insert rows will meet a second error if the table was not
            ' created.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3003")
        Finally
            ' Close runs on success and failure alike. Closing a connection that never opened does
            ' nothing, so this step still completes when Open itself threw.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same shape as insert_table228, but with varchar(250) columns and bill1 through bill157,
    ''' giving 216 columns. Two columns are wider: sum2 holds 1500 characters and bill44 holds 1000.
    ''' With SqlClient's default ANSI_WARNINGS ON, inserting a longer string into a varchar(n)
    ''' column fails with a truncation error rather than cutting the text.
    ''' </summary>
    Sub insert_table171(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim testtable As New SqlCommand("", oCmd.Connection)
        Try


            oCmd.Connection.Open()
            ' Nullability matches insert_table228 column for column, so a row needs values only
            ' for the same 19 NOT NULL columns, and bill1 through bill157 may all be left null. A
            ' 251-character material value fails here even though insert_table228's layout would
            ' accept it.
            testtable.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar(250) not null,acount varchar(250) not null,material varchar(250) not null,amo1 varchar(250),ppu1 varchar(250),sum1 varchar(250),amo2 varchar(250),ppu2 varchar(250),sum2 varchar(1500),amo3 varchar(250),ppu3 varchar(250),sum3 varchar(250),amo4 varchar(250),ppu4 varchar(250),sum4 varchar(250),amo5 varchar(250),ppu5 varchar(250),sum5 varchar(250),amo6 varchar(250),ppu6 varchar(250),sum6 varchar(250),kind varchar(250),a_out varchar(250) not null,a_in varchar(250) not null,ppu varchar(250) not null ,s_house varchar(250) not null,discount varchar(250) not null ,c_amount varchar(250) not null,bdate varchar(250) not null,payway varchar(250) not null,bkind varchar(250) not null,price varchar(250) not null ,mmed varchar(250) not null ,declaration varchar(250),scubnum varchar(250),fdiscount varchar(250) not null ,diskind varchar(250) not null,msum varchar(250) not null ,profit varchar(250) not null ,transport varchar(250) not null ,place varchar(250),amo varchar(250) , unite varchar(250),bname varchar(250),brank varchar(250),perprof varchar(250),gprof varchar(250),lpay varchar(250),lsel varchar(250),aco_bal varchar(250),opp_aco varchar(250),carde varchar(250),agent varchar(250),m_center varchar(250),m_discount varchar(250),m_tran varchar(250),v_end varchar(250),orderz varchar(250),bill1 varchar(250),bill2 varchar(250),bill3 varchar(250),bill4 varchar(250),bill5 varchar(250),bill6 varchar(250),bill7 varchar(250),bill8 varchar(250),bill9 varchar(250),bill10 varchar(250),bill11 varchar(250),bill12 varchar(250),bill13 varchar(250),bill14 varchar(250),bill15 varchar(250),bill16 varchar(250),bill17 varchar(250),bill18 varchar(250),bill19 varchar(250),bill20 varchar(250),bill21 varchar(250),bill22 varchar(250),bill23 varchar(250),bill24 varchar(250),bill25 varchar(250),bill26 varchar(250),bill27 varchar(250),bill28 varchar(250),bill29 varchar(250),bill30 varchar(250),bill31 varchar(250),bill32 varchar(250),bill33 varchar(250),bill34 varchar(250),bill35 varchar(250),bill36 varchar(250),bill37 varchar(250),bill38 varchar(250),bill39 varchar(250),bill40 varchar(250),bill41 varchar(250),bill42 varchar(250),bill43 varchar(250),bill44 varchar(1000),bill45 varchar(250),bill46 varchar(250),bill47 varchar(250),bill48 varchar(250),bill49 varchar(250),bill50 varchar(250),bill51 varchar(250),bill52 varchar(250),bill53 varchar(250),bill54 varchar(250),bill55 varchar(250),bill56 varchar(250),bill57 varchar(250),bill58 varchar(250),bill59 varchar(250),bill60 varchar(250),bill61 varchar(250),bill62 varchar(250),bill63 varchar(250),bill64 varchar(250),bill65 varchar(250),bill66 varchar(250),bill67 varchar(250),bill68 varchar(250),bill69 varchar(250),bill70 varchar(250),bill71 varchar(250),bill72 varchar(250),bill73 varchar(250),bill74 varchar(250),bill75 varchar(250),bill76 varchar(250),bill77 varchar(250),bill78 varchar(250),bill79 varchar(250),bill80 varchar(250),bill81 varchar(250),bill82 varchar(250),bill83 varchar(250),bill84 varchar(250),bill85 varchar(250),bill86 varchar(250),bill87 varchar(250),bill88 varchar(250),bill89 varchar(250),bill90 varchar(250),bill91 varchar(250),bill92 varchar(250),bill93 varchar(250),bill94 varchar(250),bill95 varchar(250),bill96 varchar(250),bill97 varchar(250),bill98 varchar(250),bill99 varchar(250),bill100 varchar(250),bill101 varchar(250),bill102 varchar(250),bill103 varchar(250),bill104 varchar(250),bill105 varchar(250),bill106 varchar(250),bill107 varchar(250),bill108 varchar(250),bill109 varchar(250),bill110 varchar(250),bill111 varchar(250),bill112 varchar(250),bill113 varchar(250),bill114 varchar(250),bill115 varchar(250),bill116 varchar(250),bill117 varchar(250),bill118 varchar(250),bill119 varchar(250),bill120 varchar(250),bill121 varchar(250),bill122 varchar(250),bill123 varchar(250),bill124 varchar(250),bill125 varchar(250),bill126 varchar(250),bill127 varchar(250),bill128 varchar(250),bill129 varchar(250),bill130 varchar(250),bill131 varchar(250),bill132 varchar(250),bill133 varchar(250),bill134 varchar(250),bill135 varchar(250),bill136 varchar(250),bill137 varchar(250),bill138 varchar(250),bill139 varchar(250),bill140 varchar(250),bill141 varchar(250),bill142 varchar(250),bill143 varchar(250),bill144 varchar(250),bill145 varchar(250),bill146 varchar(250),bill147 varchar(250),bill148 varchar(250),bill149 varchar(250),bill150 varchar(250),bill151 varchar(250),bill152 varchar(250),bill153 varchar(250),bill154 varchar(250),bill155 varchar(250),bill156 varchar(250),bill157 varchar(250))"
            testtable.ExecuteNonQuery()
        Catch ex As Exception
            ' The caption code A5088 marks failures from this builder apart from the others.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5088")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Produces 171 columns: serial, the same 58 named columns, and bill1 through bill112. All are
    ''' varchar(250) except bill44, which holds 1000 characters; unlike insert_table171's layout,
    ''' sum2 stays at 250.
    ''' </summary>
    Sub insert_table170(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim testtable As New SqlCommand("", oCmd.Connection)
        Try


            oCmd.Connection.Open()
            ' Tables from this method and insert_table171 share every column name up to bill112. A
            ' row moved from a 171-style table into this one would have to drop bill113 and above
            ' and keep sum2 within 250 characters.
            testtable.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar(250) not null,acount varchar(250) not null,material varchar(250) not null,amo1 varchar(250),ppu1 varchar(250),sum1 varchar(250),amo2 varchar(250),ppu2 varchar(250),sum2 varchar(250),amo3 varchar(250),ppu3 varchar(250),sum3 varchar(250),amo4 varchar(250),ppu4 varchar(250),sum4 varchar(250),amo5 varchar(250),ppu5 varchar(250),sum5 varchar(250),amo6 varchar(250),ppu6 varchar(250),sum6 varchar(250),kind varchar(250),a_out varchar(250) not null,a_in varchar(250) not null,ppu varchar(250) not null ,s_house varchar(250) not null,discount varchar(250) not null ,c_amount varchar(250) not null,bdate varchar(250) not null,payway varchar(250) not null,bkind varchar(250) not null,price varchar(250) not null ,mmed varchar(250) not null ,declaration varchar(250),scubnum varchar(250),fdiscount varchar(250) not null ,diskind varchar(250) not null,msum varchar(250) not null ,profit varchar(250) not null ,transport varchar(250) not null ,place varchar(250),amo varchar(250) , unite varchar(250),bname varchar(250),brank varchar(250),perprof varchar(250),gprof varchar(250),lpay varchar(250),lsel varchar(250),aco_bal varchar(250),opp_aco varchar(250),carde varchar(250),agent varchar(250),m_center varchar(250),m_discount varchar(250),m_tran varchar(250),v_end varchar(250),orderz varchar(250),bill1 varchar(250),bill2 varchar(250),bill3 varchar(250),bill4 varchar(250),bill5 varchar(250),bill6 varchar(250),bill7 varchar(250),bill8 varchar(250),bill9 varchar(250),bill10 varchar(250),bill11 varchar(250),bill12 varchar(250),bill13 varchar(250),bill14 varchar(250),bill15 varchar(250),bill16 varchar(250),bill17 varchar(250),bill18 varchar(250),bill19 varchar(250),bill20 varchar(250),bill21 varchar(250),bill22 varchar(250),bill23 varchar(250),bill24 varchar(250),bill25 varchar(250),bill26 varchar(250),bill27 varchar(250),bill28 varchar(250),bill29 varchar(250),bill30 varchar(250),bill31 varchar(250),bill32 varchar(250),bill33 varchar(250),bill34 varchar(250),bill35 varchar(250),bill36 varchar(250),bill37 varchar(250),bill38 varchar(250),bill39 varchar(250),bill40 varchar(250),bill41 varchar(250),bill42 varchar(250),bill43 varchar(250),bill44 varchar(1000),bill45 varchar(250),bill46 varchar(250),bill47 varchar(250),bill48 varchar(250),bill49 varchar(250),bill50 varchar(250),bill51 varchar(250),bill52 varchar(250),bill53 varchar(250),bill54 varchar(250),bill55 varchar(250),bill56 varchar(250),bill57 varchar(250),bill58 varchar(250),bill59 varchar(250),bill60 varchar(250),bill61 varchar(250),bill62 varchar(250),bill63 varchar(250),bill64 varchar(250),bill65 varchar(250),bill66 varchar(250),bill67 varchar(250),bill68 varchar(250),bill69 varchar(250),bill70 varchar(250),bill71 varchar(250),bill72 varchar(250),bill73 varchar(250),bill74 varchar(250),bill75 varchar(250),bill76 varchar(250),bill77 varchar(250),bill78 varchar(250),bill79 varchar(250),bill80 varchar(250),bill81 varchar(250),bill82 varchar(250),bill83 varchar(250),bill84 varchar(250),bill85 varchar(250),bill86 varchar(250),bill87 varchar(250),bill88 varchar(250),bill89 varchar(250),bill90 varchar(250),bill91 varchar(250),bill92 varchar(250),bill93 varchar(250),bill94 varchar(250),bill95 varchar(250),bill96 varchar(250),bill97 varchar(250),bill98 varchar(250),bill99 varchar(250),bill100 varchar(250),bill101 varchar(250),bill102 varchar(250),bill103 varchar(250),bill104 varchar(250),bill105 varchar(250),bill106 varchar(250),bill107 varchar(250),bill108 varchar(250),bill109 varchar(250),bill110 varchar(250),bill111 varchar(250),bill112 varchar(250))"
            testtable.ExecuteNonQuery()
        Catch ex As Exception
            ' The caption code A4103 identifies this builder when the CREATE or the connection
            ' fails.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4103")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds 216 columns, the same count as insert_table171, but bnumber and orderz are int. They
    ''' therefore sort and compare numerically, with 9 before 10. bnumber is nullable here, while
    ''' every other layout in this class that has bnumber makes it NOT NULL text. Widths are 500
    ''' from acount through bill112 and 250 from bill113 through bill157.
    ''' </summary>
    Sub insert_table228t(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim testtable As New SqlCommand("", oCmd.Connection)
        Try


            oCmd.Connection.Open()
            ' On insert, a numeric string such as '12' for bnumber or orderz is converted
            ' implicitly, while a value such as 'A12' fails with a conversion error. The remaining
            ' NOT NULL columns are the same 18 as in insert_table228, bnumber excepted.
            testtable.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber int,acount varchar(500) not null,material varchar(500) not null,amo1 varchar(500),ppu1 varchar(500),sum1 varchar(500),amo2 varchar(500),ppu2 varchar(500),sum2 varchar(500),amo3 varchar(500),ppu3 varchar(500),sum3 varchar(500),amo4 varchar(500),ppu4 varchar(500),sum4 varchar(500),amo5 varchar(500),ppu5 varchar(500),sum5 varchar(500),amo6 varchar(500),ppu6 varchar(500),sum6 varchar(500),kind varchar(500),a_out varchar(500) not null,a_in varchar(500) not null,ppu varchar(500) not null ,s_house varchar(500) not null,discount varchar(500) not null ,c_amount varchar(500) not null,bdate varchar(500) not null,payway varchar(500) not null,bkind varchar(500) not null,price varchar(500) not null ,mmed varchar(500) not null ,declaration varchar(500),scubnum varchar(500),fdiscount varchar(500) not null ,diskind varchar(500) not null,msum varchar(500) not null ,profit varchar(500) not null ,transport varchar(500) not null ,place varchar(500),amo varchar(500) , unite varchar(500),bname varchar(500),brank varchar(500),perprof varchar(500),gprof varchar(500),lpay varchar(500),lsel varchar(500),aco_bal varchar(500),opp_aco varchar(500),carde varchar(500),agent varchar(500),m_center varchar(500),m_discount varchar(500),m_tran varchar(500),v_end varchar(500),orderz int,bill1 varchar(500),bill2 varchar(500),bill3 varchar(500),bill4 varchar(500),bill5 varchar(500),bill6 varchar(500),bill7 varchar(500),bill8 varchar(500),bill9 varchar(500),bill10 varchar(500),bill11 varchar(500),bill12 varchar(500),bill13 varchar(500),bill14 varchar(500),bill15 varchar(500),bill16 varchar(500),bill17 varchar(500),bill18 varchar(500),bill19 varchar(500),bill20 varchar(500),bill21 varchar(500),bill22 varchar(500),bill23 varchar(500),bill24 varchar(500),bill25 varchar(500),bill26 varchar(500),bill27 varchar(500),bill28 varchar(500),bill29 varchar(500),bill30 varchar(500),bill31 varchar(500),bill32 varchar(500),bill33 varchar(500),bill34 varchar(500),bill35 varchar(500),bill36 varchar(500),bill37 varchar(500),bill38 varchar(500),bill39 varchar(500),bill40 varchar(500),bill41 varchar(500),bill42 varchar(500),bill43 varchar(500),bill44 varchar(500),bill45 varchar(500),bill46 varchar(500),bill47 varchar(500),bill48 varchar(500),bill49 varchar(500),bill50 varchar(500),bill51 varchar(500),bill52 varchar(500),bill53 varchar(500),bill54 varchar(500),bill55 varchar(500),bill56 varchar(500),bill57 varchar(500),bill58 varchar(500),bill59 varchar(500),bill60 varchar(500),bill61 varchar(500),bill62 varchar(500),bill63 varchar(500),bill64 varchar(500),bill65 varchar(500),bill66 varchar(500),bill67 varchar(500),bill68 varchar(500),bill69 varchar(500),bill70 varchar(500),bill71 varchar(500),bill72 varchar(500),bill73 varchar(500),bill74 varchar(500),bill75 varchar(500),bill76 varchar(500),bill77 varchar(500),bill78 varchar(500),bill79 varchar(500),bill80 varchar(500),bill81 varchar(500),bill82 varchar(500),bill83 varchar(500),bill84 varchar(500),bill85 varchar(500),bill86 varchar(500),bill87 varchar(500),bill88 varchar(500),bill89 varchar(500),bill90 varchar(500),bill91 varchar(500),bill92 varchar(500),bill93 varchar(500),bill94 varchar(500),bill95 varchar(500),bill96 varchar(500),bill97 varchar(500),bill98 varchar(500),bill99 varchar(500),bill100 varchar(500),bill101 varchar(500),bill102 varchar(500),bill103 varchar(500),bill104 varchar(500),bill105 varchar(500),bill106 varchar(500),bill107 varchar(500),bill108 varchar(500),bill109 varchar(500),bill110 varchar(500),bill111 varchar(500),bill112 varchar(500),bill113 varchar(250),bill114 varchar(250),bill115 varchar(250),bill116 varchar(250),bill117 varchar(250),bill118 varchar(250),bill119 varchar(250),bill120 varchar(250),bill121 varchar(250),bill122 varchar(250),bill123 varchar(250),bill124 varchar(250),bill125 varchar(250),bill126 varchar(250),bill127 varchar(250),bill128 varchar(250),bill129 varchar(250),bill130 varchar(250),bill131 varchar(250),bill132 varchar(250),bill133 varchar(250),bill134 varchar(250),bill135 varchar(250),bill136 varchar(250),bill137 varchar(250),bill138 varchar(250),bill139 varchar(250),bill140 varchar(250),bill141 varchar(250),bill142 varchar(250),bill143 varchar(250),bill144 varchar(250),bill145 varchar(250),bill146 varchar(250),bill147 varchar(250),bill148 varchar(250),bill149 varchar(250),bill150 varchar(250),bill151 varchar(250),bill152 varchar(250),bill153 varchar(250),bill154 varchar(250),bill155 varchar(250),bill156 varchar(250),bill157 varchar(250))"
            testtable.ExecuteNonQuery()
        Catch ex As Exception
            ' The caption reuses A3003 from insert_table228, so the code alone doesn't show which
            ' of the two builders failed. When the name is taken, ex.Message names the existing
            ' object.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3003")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lays out 79 columns: serial plus bill901 through bill978, all varchar(MAX), with no column
    ''' named after a business field.
    ''' </summary>
    Sub insert_table227(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim testtable As New SqlCommand("", oCmd.Connection)
        Try


            oCmd.Connection.Open()
            ' The first 58 bill columns repeat, position for position, the NOT NULL pattern of
            ' bnumber through orderz in insert_table228. For example, bill901 to bill903 line up
            ' with bnumber, acount and material, bill923 lines up with a_out, and bill958 lines up
            ' with orderz. bill959 through bill978 have no counterpart there.
            testtable.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, bill901 varchar(MAX) not null,bill902 varchar(MAX) not null,bill903 varchar(MAX) not null,bill904 varchar(MAX),bill905 varchar(MAX),bill906 varchar(MAX),bill907 varchar(MAX),bill908 varchar(MAX),bill909 varchar(MAX),bill910 varchar(MAX),bill911 varchar(MAX),bill912 varchar(MAX),bill913 varchar(MAX),bill914 varchar(MAX),bill915 varchar(MAX),bill916 varchar(MAX),bill917 varchar(MAX),bill918 varchar(MAX),bill919 varchar(MAX),bill920 varchar(MAX),bill921 varchar(MAX),bill922 varchar(MAX),bill923 varchar(MAX) not null,bill924 varchar(MAX) not null,bill925 varchar(MAX) not null ,bill926 varchar(MAX) not null,bill927 varchar(MAX) not null ,bill928 varchar(MAX) not null,bill929 varchar(MAX) not null,bill930 varchar(MAX) not null,bill931 varchar(MAX) not null,bill932 varchar(MAX) not null ,bill933 varchar(MAX) not null ,bill934 varchar(MAX),bill935 varchar(MAX),bill936 varchar(MAX) not null ,bill937 varchar(MAX) not null,bill938 varchar(MAX) not null ,bill939 varchar(MAX) not null ,bill940 varchar(MAX) not null ,bill941 varchar(MAX),bill942 varchar(MAX) , bill943 varchar(MAX),bill944 varchar(MAX),bill945 varchar(MAX),bill946 varchar(MAX),bill947 varchar(MAX),bill948 varchar(MAX),bill949 varchar(MAX),bill950 varchar(MAX),bill951 varchar(MAX),bill952 varchar(MAX),bill953 varchar(MAX),bill954 varchar(MAX),bill955 varchar(MAX),bill956 varchar(MAX),bill957 varchar(MAX),bill958 varchar(MAX),bill959 varchar(MAX),bill960 varchar(MAX),bill961 varchar(MAX),bill962 varchar(MAX),bill963 varchar(MAX),bill964 varchar(MAX),bill965 varchar(MAX),bill966 varchar(MAX),bill967 varchar(MAX),bill968 varchar(MAX),bill969 varchar(MAX),bill970 varchar(MAX),bill971 varchar(MAX),bill972 varchar(MAX),bill973 varchar(MAX),bill974 varchar(MAX),bill975 varchar(MAX),bill976 varchar(MAX),bill977 varchar(MAX),bill978 varchar(MAX))"
            testtable.ExecuteNonQuery()
        Catch ex As Exception
            ' Caption code A1973 separates this builder's failures from those of the named-column
            ' layouts.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1973")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds 60 columns: serial, the same 58 named columns, and air, all varchar(MAX). Every
    ''' column except serial is nullable, so an INSERT naming any subset of columns succeeds and the
    ''' rest are stored as NULL.
    ''' </summary>
    Sub insert_table223(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim testtable As New SqlCommand("", oCmd.Connection)
        Try


            oCmd.Connection.Open()
            ' Because nothing besides serial is required, readers of this table can meet NULL in
            ' bdate, price or profit, fields that the other named layouts force to be present.
            ' Code that converts these values must handle DBNull.
            testtable.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar(MAX)  ,acount varchar(MAX)  ,material varchar(MAX)  ,amo1 varchar(MAX),ppu1 varchar(MAX),sum1 varchar(MAX),amo2 varchar(MAX),ppu2 varchar(MAX),sum2 varchar(MAX),amo3 varchar(MAX),ppu3 varchar(MAX),sum3 varchar(MAX),amo4 varchar(MAX),ppu4 varchar(MAX),sum4 varchar(MAX),amo5 varchar(MAX),ppu5 varchar(MAX),sum5 varchar(MAX),amo6 varchar(MAX),ppu6 varchar(MAX),sum6 varchar(MAX),kind varchar(MAX),a_out varchar(MAX)  ,a_in varchar(MAX)  ,ppu varchar(MAX)   ,s_house varchar(MAX)  ,discount varchar(MAX)   ,c_amount varchar(MAX)  ,bdate varchar(MAX)  ,payway varchar(MAX)  ,bkind varchar(MAX)  ,price varchar(MAX)   ,mmed  varchar(MAX)   ,declaration varchar(MAX),scubnum varchar(MAX),fdiscount varchar(MAX)   ,diskind varchar(MAX)  ,msum varchar(MAX)   ,profit varchar(MAX)   ,transport varchar(MAX)   ,place varchar(MAX),amo varchar(MAX) ,unite varchar(MAX),bname varchar(MAX),brank varchar(MAX),perprof varchar(MAX),gprof varchar(MAX),lpay varchar(MAX),lsel varchar(MAX),aco_bal varchar(MAX),opp_aco varchar(MAX),carde varchar(MAX),agent varchar(MAX),m_center varchar(MAX),m_discount varchar(MAX),m_tran varchar(MAX),v_end varchar(MAX),orderz varchar(MAX),air varchar(MAX))"
            testtable.ExecuteNonQuery()
        Catch ex As Exception
            ' Caption code A1194 marks failures raised while building this layout.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1194")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a 33-column layout unlike the others. It adds debt and credit ahead of bnumber, uses
    ''' dedate where the others use bdate, keeps only amo1 of the amo, ppu and sum groups, and ends
    ''' with amla and price1. It has no kind, s_house, payway, fdiscount, diskind, transport, place,
    ''' opp_aco, agent, m_center, m_discount, m_tran or v_end columns.
    ''' </summary>
    Sub insert_table54(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim testtable As New SqlCommand("", oCmd.Connection)
        Try


            oCmd.Connection.Open()
            ' Thirteen columns are NOT NULL: bnumber, acount, material, a_out, a_in, ppu,
            ' c_amount, dedate, bkind, price, mmed, msum and profit. discount, which
            ' insert_table228's layout requires, may be null here, as may debt and credit. As in
            ' the other builders, numeric-looking values are stored as unbounded text.
            testtable.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar(MAX),credit varchar(MAX),bnumber varchar(MAX) not null,acount varchar(MAX) not null,material varchar(MAX) not null,a_out varchar(MAX) not null,a_in varchar(MAX) not null,ppu varchar(MAX) not null ,c_amount varchar(MAX) not null,dedate varchar(MAX) not null,bkind varchar(MAX) not null,price varchar(MAX) not null ,mmed  varchar(MAX) not null ,declaration varchar(MAX),scubnum varchar(MAX),msum varchar(MAX) not null ,discount varchar(MAX),profit varchar(MAX) not null ,amo varchar(MAX) ,unite varchar(MAX),bname varchar(MAX),brank varchar(MAX),perprof varchar(MAX),gprof varchar(MAX),lpay varchar(MAX),lsel varchar(MAX),aco_bal varchar(MAX),carde varchar(MAX),orderz varchar(MAX), amo1 varchar(MAX),amla varchar(MAX) , price1 varchar(MAX))"
            testtable.ExecuteNonQuery()
        Catch ex As Exception
            ' If the name already belongs to a table of another layout, the message reports the
            ' existing object, and that table keeps its columns unchanged, since CREATE TABLE
            ' never alters an existing table.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1195")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
