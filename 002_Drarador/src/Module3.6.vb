' Creates SQL Server tables on demand, each routine issuing a single CREATE TABLE whose name comes
' from the caller and whose column layout is fixed in the routine. Every routine follows the same
' steps. It replaces the module-level oCmd with a fresh command on a new SqlConnection built from
' CSUD, runs the DDL through a second command that shares that connection, and closes the
' connection in Finally. The routines differ in where the connection is opened, in how failures
' are reported, and in their schemas. Table-creating routines can be called in any order, but one
' name can only be created once.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Net.NetworkInformation
Imports System.Guid
Imports System.Management
Partial Module Module3


    ''' <summary>
    ''' Creates a table with an identity key and an all-text layout, where every other column is
    ''' varchar(MAX), including the numbered columns bas1 through bas150. Because the connection is
    ''' opened inside Try, a failure to connect is reported in the message box like any other error
    ''' instead of reaching the caller.
    ''' </summary>
    Public Sub insert_table81(ByVal table_name As String)
        ' Assigning a new command here discards whatever oCmd held before. After this routine
        ' returns, oCmd holds an empty command whose connection has been closed.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' txtCmd is the command that actually executes. It uses oCmd's connection, so the Open and
        ' Close calls made through oCmd.Connection govern it.
        Dim txtCmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' table_name is concatenated straight into the statement, so it must already be a
            ' valid SQL Server identifier (bracketed if it contains spaces). Identity (1,1) makes
            ' serial start at 1 and rise by 1 per inserted row, for example 1, 2, 3. Because every
            ' other column is varchar(MAX) without NOT NULL, rows can omit any of them and numbers
            ' are stored as text.
            txtCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, bmony varchar(MAX), bbox varchar(MAX), fdate varchar(MAX), comp varchar(MAX), uname varchar(MAX), pass varchar(MAX), use_kind varchar(MAX), selp varchar(MAX), reselp varchar(MAX), payp varchar(MAX), repayp varchar(MAX), selw varchar(MAX), reselw varchar(MAX), payw varchar(MAX), repayw varchar(MAX), selbox varchar(MAX), reselbox varchar(MAX), paybox varchar(MAX), repaybox varchar(MAX),sbar varchar(MAX),bbar varchar(MAX),rsbar varchar(MAX),rbbar varchar(MAX),smony varchar(MAX),pmony varchar(MAX),rsmony varchar(MAX),rpmony varchar(MAX),bbname varchar(MAX),bnshow varchar(MAX),bbshow varchar(MAX),bbashow varchar(MAX),bdnshow varchar(MAX),bpshow varchar(MAX),bushow varchar(MAX),bdshow varchar(MAX),bsshow varchar(MAX),sbname varchar(MAX),snshow varchar(MAX),sbshow varchar(MAX),sbashow varchar(MAX),sdnshow varchar(MAX),spshow varchar(MAX),sushow varchar(MAX),sdshow varchar(MAX),ssshow varchar(MAX),rbbname varchar(MAX),rbnshow varchar(MAX),rbbshow varchar(MAX),rbbashow varchar(MAX),rbdnshow varchar(MAX),rbpshow varchar(MAX),rbushow varchar(MAX),rbdshow varchar(MAX),rbsshow varchar(MAX),rsbname varchar(MAX),rsnshow varchar(MAX),rsbshow varchar(MAX),rsbashow varchar(MAX),rsdnshow varchar(MAX),rspshow varchar(MAX),rsushow varchar(MAX),rsdshow varchar(MAX),rssshow varchar(MAX),fibname varchar(MAX),finshow varchar(MAX),fibshow varchar(MAX),fibashow varchar(MAX),fidnshow varchar(MAX),fipshow varchar(MAX),fiushow varchar(MAX),fidshow varchar(MAX),fisshow varchar(MAX),bunshow varchar(MAX),sunshow varchar(MAX),rbunshow varchar(MAX),rsunshow varchar(MAX),fiunshow varchar(MAX),dailyss varchar(MAX),track varchar(MAX),d_payment varchar(MAX),fnumshow varchar(MAX),snumshow varchar(MAX),bnumshow varchar(MAX),rsnumshow varchar(MAX),rbnumshow varchar(MAX),tb_acount varchar(MAX),fraction varchar(MAX),sdis varchar(MAX),bdis varchar(MAX),rsdis varchar(MAX),rbdis varchar(MAX),m_enable varchar(MAX),m_sel varchar(MAX),m_buy varchar(MAX),m_resel varchar(MAX),m_rebuy varchar(MAX),m_fdis_b varchar(MAX),m_fdis_r varchar(MAX),m_sdis_s varchar(MAX),m_sdis_r varchar(MAX),m_tran_s varchar(MAX),m_tran_b varchar(MAX),m_tran_rs varchar(MAX),m_tran_rb varchar(MAX),m_fm varchar(MAX),agent_s varchar(MAX),b_not varchar(MAX),s_not varchar(MAX),rb_not varchar(MAX),rs_not varchar(MAX),f_not varchar(MAX),r_data varchar(MAX),bond_box varchar(MAX),bond_nam varchar(MAX),bond_num varchar(MAX),bond_note varchar(MAX),get_box varchar(MAX),get_nam varchar(MAX),get_num varchar(MAX),get_exbal varchar(MAX),get_nobal varchar(MAX),get_note varchar(MAX),pay_box varchar(MAX),pay_nam varchar(MAX),pay_num varchar(MAX),pay_exbal varchar(MAX),pay_nobal varchar(MAX),pay_note varchar(MAX),bal_box varchar(MAX),bal_nam varchar(MAX),bal_num varchar(MAX),bal_exbal varchar(MAX),bal_nobal varchar(MAX),bal_note varchar(MAX),dai_box varchar(MAX),dai_nam varchar(MAX),dai_num varchar(MAX),dai_exbal varchar(MAX),dai_nobal varchar(MAX),dai_note varchar(MAX),bnscub varchar(MAX),snscub varchar(MAX),rbnscub varchar(MAX),rsnscub varchar(MAX),fnscub varchar(MAX),use_valid varchar(MAX),ver_b varchar(MAX),skb varchar(MAX), sdf varchar(MAX),aml varchar(MAX), bas1 varchar(MAX), bas2 varchar(MAX), bas3 varchar(MAX),bas4 varchar(MAX),bas5 varchar(MAX),bas6 varchar(MAX),bas7 varchar(MAX),bas8 varchar(MAX),bas9 varchar(MAX),bas10 varchar(MAX),bas11 varchar(MAX), bas12 varchar(MAX), bas13 varchar(MAX),bas14 varchar(MAX),bas15 varchar(MAX),bas16 varchar(MAX),bas17 varchar(MAX),bas18 varchar(MAX),bas19 varchar(MAX),bas20 varchar(MAX),bas21 varchar(MAX), bas22 varchar(MAX), bas23 varchar(MAX),bas24 varchar(MAX),bas25 varchar(MAX),bas26 varchar(MAX),bas27 varchar(MAX),bas28 varchar(MAX),bas29 varchar(MAX),bas30 varchar(MAX),bas31 varchar(MAX), bas32 varchar(MAX), bas33 varchar(MAX),bas34 varchar(MAX),bas35 varchar(MAX),bas36 varchar(MAX),bas37 varchar(MAX),bas38 varchar(MAX),bas39 varchar(MAX),bas40 varchar(MAX),bas41 varchar(MAX), bas42 varchar(MAX), bas43 varchar(MAX),bas44 varchar(MAX),bas45 varchar(MAX),bas46 varchar(MAX),bas47 varchar(MAX),bas48 varchar(MAX),bas49 varchar(MAX),bas50 varchar(MAX), bas51 varchar(MAX), bas52 varchar(MAX), bas53 varchar(MAX),bas54 varchar(MAX),bas55 varchar(MAX),bas56 varchar(MAX),bas57 varchar(MAX),bas58 varchar(MAX),bas59 varchar(MAX),bas60 varchar(MAX), bas61 varchar(MAX), bas62 varchar(MAX), bas63 varchar(MAX),bas64 varchar(MAX),bas65 varchar(MAX),bas66 varchar(MAX),bas67 varchar(MAX),bas68 varchar(MAX),bas69 varchar(MAX),bas70 varchar(MAX), bas71 varchar(MAX), bas72 varchar(MAX), bas73 varchar(MAX),bas74 varchar(MAX),bas75 varchar(MAX),bas76 varchar(MAX),bas77 varchar(MAX),bas78 varchar(MAX),bas79 varchar(MAX),bas80 varchar(MAX), bas81 varchar(MAX), bas82 varchar(MAX), bas83 varchar(MAX),bas84 varchar(MAX),bas85 varchar(MAX),bas86 varchar(MAX),bas87 varchar(MAX),bas88 varchar(MAX),bas89 varchar(MAX),bas90 varchar(MAX), bas91 varchar(MAX), bas92 varchar(MAX), bas93 varchar(MAX),bas94 varchar(MAX),bas95 varchar(MAX),bas96 varchar(MAX),bas97 varchar(MAX),bas98 varchar(MAX),bas99 varchar(MAX),bas100 varchar(MAX), bas101 varchar(MAX), bas102 varchar(MAX), bas103 varchar(MAX),bas104 varchar(MAX),bas105 varchar(MAX),bas106 varchar(MAX),bas107 varchar(MAX),bas108 varchar(MAX),bas109 varchar(MAX),bas110 varchar(MAX), bas111 varchar(MAX), bas112 varchar(MAX), bas113 varchar(MAX),bas114 varchar(MAX),bas115 varchar(MAX),bas116 varchar(MAX),bas117 varchar(MAX),bas118 varchar(MAX),bas119 varchar(MAX),bas120 varchar(MAX), bas121 varchar(MAX), bas122 varchar(MAX), bas123 varchar(MAX),bas124 varchar(MAX),bas125 varchar(MAX),bas126 varchar(MAX),bas127 varchar(MAX),bas128 varchar(MAX),bas129 varchar(MAX),bas130 varchar(MAX), bas131 varchar(MAX), bas132 varchar(MAX), bas133 varchar(MAX),bas134 varchar(MAX),bas135 varchar(MAX),bas136 varchar(MAX),bas137 varchar(MAX),bas138 varchar(MAX),bas139 varchar(MAX),bas140 varchar(MAX), bas141 varchar(MAX), bas142 varchar(MAX), bas143 varchar(MAX),bas144 varchar(MAX),bas145 varchar(MAX),bas146 varchar(MAX),bas147 varchar(MAX),bas148 varchar(MAX),bas149 varchar(MAX),bas150 varchar(MAX))"
            ' The returned row count is ignored because DDL affects no rows. If a table with this
            ' name already exists, SQL Server raises an error here and the Catch below handles it.
            txtCmd.ExecuteNonQuery()

        Catch ex As Exception
            ' The title code A2599 identifies this routine in the message, because insert_tablen8
            ' shows the same kind of message with the code A2497.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2599")
        Finally
            ' This runs after both success and failure. Closing a SqlConnection that never opened
            ' does not throw, so this is harmless when Open failed.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds exactly the same all-varchar(MAX) layout as insert_table81. Its different error
    ''' handling is described on the Open line below.
    ''' </summary>
    Public Sub insert_tablen8(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim txtCmd As New SqlCommand("", oCmd.Connection)
        ' Open is outside Try. A connection failure therefore propagates to the caller without a
        ' message box, and the Finally block is never entered. Only errors from the CREATE
        ' statement reach the Catch.
        oCmd.Connection.Open()
        Try


            ' This column list is identical to the one in insert_table81. A change to one layout
            ' has to be copied to the other for tables created by either routine to keep matching.
            txtCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, bmony varchar(MAX), bbox varchar(MAX), fdate varchar(MAX), comp varchar(MAX), uname varchar(MAX), pass varchar(MAX), use_kind varchar(MAX), selp varchar(MAX), reselp varchar(MAX), payp varchar(MAX), repayp varchar(MAX), selw varchar(MAX), reselw varchar(MAX), payw varchar(MAX), repayw varchar(MAX), selbox varchar(MAX), reselbox varchar(MAX), paybox varchar(MAX), repaybox varchar(MAX),sbar varchar(MAX),bbar varchar(MAX),rsbar varchar(MAX),rbbar varchar(MAX),smony varchar(MAX),pmony varchar(MAX),rsmony varchar(MAX),rpmony varchar(MAX),bbname varchar(MAX),bnshow varchar(MAX),bbshow varchar(MAX),bbashow varchar(MAX),bdnshow varchar(MAX),bpshow varchar(MAX),bushow varchar(MAX),bdshow varchar(MAX),bsshow varchar(MAX),sbname varchar(MAX),snshow varchar(MAX),sbshow varchar(MAX),sbashow varchar(MAX),sdnshow varchar(MAX),spshow varchar(MAX),sushow varchar(MAX),sdshow varchar(MAX),ssshow varchar(MAX),rbbname varchar(MAX),rbnshow varchar(MAX),rbbshow varchar(MAX),rbbashow varchar(MAX),rbdnshow varchar(MAX),rbpshow varchar(MAX),rbushow varchar(MAX),rbdshow varchar(MAX),rbsshow varchar(MAX),rsbname varchar(MAX),rsnshow varchar(MAX),rsbshow varchar(MAX),rsbashow varchar(MAX),rsdnshow varchar(MAX),rspshow varchar(MAX),rsushow varchar(MAX),rsdshow varchar(MAX),rssshow varchar(MAX),fibname varchar(MAX),finshow varchar(MAX),fibshow varchar(MAX),fibashow varchar(MAX),fidnshow varchar(MAX),fipshow varchar(MAX),fiushow varchar(MAX),fidshow varchar(MAX),fisshow varchar(MAX),bunshow varchar(MAX),sunshow varchar(MAX),rbunshow varchar(MAX),rsunshow varchar(MAX),fiunshow varchar(MAX),dailyss varchar(MAX),track varchar(MAX),d_payment varchar(MAX),fnumshow varchar(MAX),snumshow varchar(MAX),bnumshow varchar(MAX),rsnumshow varchar(MAX),rbnumshow varchar(MAX),tb_acount varchar(MAX),fraction varchar(MAX),sdis varchar(MAX),bdis varchar(MAX),rsdis varchar(MAX),rbdis varchar(MAX),m_enable varchar(MAX),m_sel varchar(MAX),m_buy varchar(MAX),m_resel varchar(MAX),m_rebuy varchar(MAX),m_fdis_b varchar(MAX),m_fdis_r varchar(MAX),m_sdis_s varchar(MAX),m_sdis_r varchar(MAX),m_tran_s varchar(MAX),m_tran_b varchar(MAX),m_tran_rs varchar(MAX),m_tran_rb varchar(MAX),m_fm varchar(MAX),agent_s varchar(MAX),b_not varchar(MAX),s_not varchar(MAX),rb_not varchar(MAX),rs_not varchar(MAX),f_not varchar(MAX),r_data varchar(MAX),bond_box varchar(MAX),bond_nam varchar(MAX),bond_num varchar(MAX),bond_note varchar(MAX),get_box varchar(MAX),get_nam varchar(MAX),get_num varchar(MAX),get_exbal varchar(MAX),get_nobal varchar(MAX),get_note varchar(MAX),pay_box varchar(MAX),pay_nam varchar(MAX),pay_num varchar(MAX),pay_exbal varchar(MAX),pay_nobal varchar(MAX),pay_note varchar(MAX),bal_box varchar(MAX),bal_nam varchar(MAX),bal_num varchar(MAX),bal_exbal varchar(MAX),bal_nobal varchar(MAX),bal_note varchar(MAX),dai_box varchar(MAX),dai_nam varchar(MAX),dai_num varchar(MAX),dai_exbal varchar(MAX),dai_nobal varchar(MAX),dai_note varchar(MAX),bnscub varchar(MAX),snscub varchar(MAX),rbnscub varchar(MAX),rsnscub varchar(MAX),fnscub varchar(MAX),use_valid varchar(MAX),ver_b varchar(MAX),skb varchar(MAX), sdf varchar(MAX),aml varchar(MAX), bas1 varchar(MAX), bas2 varchar(MAX), bas3 varchar(MAX),bas4 varchar(MAX),bas5 varchar(MAX),bas6 varchar(MAX),bas7 varchar(MAX),bas8 varchar(MAX),bas9 varchar(MAX),bas10 varchar(MAX),bas11 varchar(MAX), bas12 varchar(MAX), bas13 varchar(MAX),bas14 varchar(MAX),bas15 varchar(MAX),bas16 varchar(MAX),bas17 varchar(MAX),bas18 varchar(MAX),bas19 varchar(MAX),bas20 varchar(MAX),bas21 varchar(MAX), bas22 varchar(MAX), bas23 varchar(MAX),bas24 varchar(MAX),bas25 varchar(MAX),bas26 varchar(MAX),bas27 varchar(MAX),bas28 varchar(MAX),bas29 varchar(MAX),bas30 varchar(MAX),bas31 varchar(MAX), bas32 varchar(MAX), bas33 varchar(MAX),bas34 varchar(MAX),bas35 varchar(MAX),bas36 varchar(MAX),bas37 varchar(MAX),bas38 varchar(MAX),bas39 varchar(MAX),bas40 varchar(MAX),bas41 varchar(MAX), bas42 varchar(MAX), bas43 varchar(MAX),bas44 varchar(MAX),bas45 varchar(MAX),bas46 varchar(MAX),bas47 varchar(MAX),bas48 varchar(MAX),bas49 varchar(MAX),bas50 varchar(MAX), bas51 varchar(MAX), bas52 varchar(MAX), bas53 varchar(MAX),bas54 varchar(MAX),bas55 varchar(MAX),bas56 varchar(MAX),bas57 varchar(MAX),bas58 varchar(MAX),bas59 varchar(MAX),bas60 varchar(MAX), bas61 varchar(MAX), bas62 varchar(MAX), bas63 varchar(MAX),bas64 varchar(MAX),bas65 varchar(MAX),bas66 varchar(MAX),bas67 varchar(MAX),bas68 varchar(MAX),bas69 varchar(MAX),bas70 varchar(MAX), bas71 varchar(MAX), bas72 varchar(MAX), bas73 varchar(MAX),bas74 varchar(MAX),bas75 varchar(MAX),bas76 varchar(MAX),bas77 varchar(MAX),bas78 varchar(MAX),bas79 varchar(MAX),bas80 varchar(MAX), bas81 varchar(MAX), bas82 varchar(MAX), bas83 varchar(MAX),bas84 varchar(MAX),bas85 varchar(MAX),bas86 varchar(MAX),bas87 varchar(MAX),bas88 varchar(MAX),bas89 varchar(MAX),bas90 varchar(MAX), bas91 varchar(MAX), bas92 varchar(MAX), bas93 varchar(MAX),bas94 varchar(MAX),bas95 varchar(MAX),bas96 varchar(MAX),bas97 varchar(MAX),bas98 varchar(MAX),bas99 varchar(MAX),bas100 varchar(MAX), bas101 varchar(MAX), bas102 varchar(MAX), bas103 varchar(MAX),bas104 varchar(MAX),bas105 varchar(MAX),bas106 varchar(MAX),bas107 varchar(MAX),bas108 varchar(MAX),bas109 varchar(MAX),bas110 varchar(MAX), bas111 varchar(MAX), bas112 varchar(MAX), bas113 varchar(MAX),bas114 varchar(MAX),bas115 varchar(MAX),bas116 varchar(MAX),bas117 varchar(MAX),bas118 varchar(MAX),bas119 varchar(MAX),bas120 varchar(MAX), bas121 varchar(MAX), bas122 varchar(MAX), bas123 varchar(MAX),bas124 varchar(MAX),bas125 varchar(MAX),bas126 varchar(MAX),bas127 varchar(MAX),bas128 varchar(MAX),bas129 varchar(MAX),bas130 varchar(MAX), bas131 varchar(MAX), bas132 varchar(MAX), bas133 varchar(MAX),bas134 varchar(MAX),bas135 varchar(MAX),bas136 varchar(MAX),bas137 varchar(MAX),bas138 varchar(MAX),bas139 varchar(MAX),bas140 varchar(MAX), bas141 varchar(MAX), bas142 varchar(MAX), bas143 varchar(MAX),bas144 varchar(MAX),bas145 varchar(MAX),bas146 varchar(MAX),bas147 varchar(MAX),bas148 varchar(MAX),bas149 varchar(MAX),bas150 varchar(MAX))"
            txtCmd.ExecuteNonQuery()

        Catch ex As Exception
            ' The title A2497 tells this routine's failures apart from insert_table81's.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2497")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a narrower, typed variant of the same record. It has int and sized varchar columns,
    ''' several of them NOT NULL, and it has no aml column and no bas1 to bas150 columns.
    ''' </summary>
    Public Sub insert_table18(ByVal table_name As String)    ' table 18بمعني جدول
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim txtCmd As New SqlCommand("", oCmd.Connection)
        ' As in insert_tablen8, a failed Open escapes to the caller, because it happens before
        ' Try.
        oCmd.Connection.Open()
        Try


            ' NOT NULL applies to bmony, bbox, fdate and the twelve sel/resel/pay/repay columns
            ' for price, way and box, so every INSERT must supply them. Values are size-checked:
            ' fdate holds at most 10 characters and selw, reselw, payw and repayw at most 5, so
            ' longer text fails with a truncation error. The flag-like columns such as bnshow and
            ' dailyss are int here, although they are text in the varchar(MAX) layout.
            txtCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, bmony varchar (50) not null, bbox varchar (50) not null , fdate varchar (10) not null, comp varchar (50), uname varchar (50), pass varchar (50), use_kind int, selp varchar (50) not null, reselp varchar (50) not null, payp varchar (50) not null, repayp varchar (50) not null, selw varchar (5) not null, reselw varchar (5) not null, payw varchar (5) not null, repayw varchar (5) not null, selbox varchar (50) not null, reselbox varchar (50) not null, paybox varchar (50) not null, repaybox varchar (50) not null,sbar int,bbar int,rsbar int,rbbar int,smony int,pmony int,rsmony int,rpmony int,bbname varchar (75),bnshow int,bbshow int,bbashow int,bdnshow int,bpshow int,bushow int,bdshow int,bsshow int,sbname varchar (75),snshow int,sbshow int,sbashow int,sdnshow int,spshow int,sushow int,sdshow int,ssshow int,rbbname varchar (75),rbnshow int,rbbshow int,rbbashow int,rbdnshow int,rbpshow int,rbushow int,rbdshow int,rbsshow int,rsbname varchar (75),rsnshow int,rsbshow int,rsbashow int,rsdnshow int,rspshow int,rsushow int,rsdshow int,rssshow int,fibname varchar (75),finshow int,fibshow int,fibashow int,fidnshow int,fipshow int,fiushow int,fidshow int,fisshow int,bunshow int,sunshow int,rbunshow int,rsunshow int,fiunshow int,dailyss int,track varchar (300),d_payment varchar (75),fnumshow int,snumshow int,bnumshow int,rsnumshow int,rbnumshow int,tb_acount varchar (100),fraction int,sdis int,bdis int,rsdis int,rbdis int,m_enable int,m_sel varchar (100),m_buy varchar (100),m_resel varchar (100),m_rebuy varchar (100),m_fdis_b varchar (100),m_fdis_r varchar (100),m_sdis_s varchar (100),m_sdis_r varchar (100),m_tran_s varchar (100),m_tran_b varchar (100),m_tran_rs varchar (100),m_tran_rb varchar (100),m_fm varchar (100),agent_s int,b_not varchar (300),s_not varchar (300),rb_not varchar (300),rs_not varchar (300),f_not varchar (300),r_data varchar (10),bond_box varchar (100),bond_nam varchar (50),bond_num int,bond_note varchar (300),get_box varchar (100),get_nam varchar (50),get_num int,get_exbal int,get_nobal int,get_note varchar (300),pay_box varchar (100),pay_nam varchar (50),pay_num int,pay_exbal int,pay_nobal int,pay_note varchar (300),bal_box varchar (100),bal_nam varchar (50),bal_num int,bal_exbal int,bal_nobal int,bal_note varchar (300),dai_box varchar (100),dai_nam varchar (50),dai_num int,dai_exbal int,dai_nobal int,dai_note varchar (300),bnscub int,snscub int,rbnscub int,rsnscub int,fnscub int,use_valid int,ver_b nchar (8),skb int ,sdf int )"
            txtCmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Unlike the two previous routines, this message uses the title Errortable33 rather
            ' than a numbered code.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Errortable33")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Creates a small table for line entries with a debit, an account, a declaration, a sum and an
    ''' snum integer. Its columns are the same as those that insert_sbon creates.
    ''' </summary>
    Public Sub insert_ranom(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim txtCmd As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' deb and gsum are varchar(50), so amounts are kept as text of up to 50 characters.
            ' snum is the only numeric column besides the identity key.
            txtCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,deb varchar (50),acount varchar (150),decl varchar (300),gsum varchar (50),scom varchar (150),snum int)"
            ' The empty Catch below ignores any failure of this statement, including an existing
            ' table of the same name. The caller gets no signal, so it cannot tell whether the
            ' table was just created or already there.
            txtCmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            ' Closing happens here whether or not the CREATE succeeded.
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Creates a bill table for item lines. It holds decimal quantities and prices, up to six
    ''' amo/ppu/sum triples, and pricing, discount, profit and transport totals.
    ''' </summary>
    Public Sub insert_bill8(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim txtCmd As New SqlCommand("", oCmd.Connection)
        ' A failed Open here reaches the caller unhandled. Only the CREATE itself is covered by
        ' the empty Catch.
        oCmd.Connection.Open()
        Try
            ' decimal (18,8) allows 18 digits with 8 after the point, which leaves 10 before it.
            ' For example, 1234567890.12345678 fits, but a value of 12345678901 overflows on
            ' insert. Eight places after the point means a ppu of 0.123456789 is rounded to
            ' 0.12345679. Inserts must provide every NOT NULL column: bnumber, acount, material,
            ' a_out, a_in, ppu, s_house, discount, c_amount, bdate, payway, bkind, price, mmed,
            ' fdiscount, diskind, msum, profit and transport.
            txtCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar (30) not null,acount varchar (100) not null,material varchar (100) not null,amo1 decimal (18,8),ppu1 decimal (18,8),sum1 decimal (18,8),amo2 decimal (18,8),ppu2 decimal (18,8),sum2 decimal (18,8),amo3 decimal (18,8),ppu3 decimal (18,8),sum3 decimal (18,8),amo4 decimal (18,8),ppu4 decimal (18,8),sum4 decimal (18,8),amo5 decimal (18,8),ppu5 decimal (18,8),sum5 decimal (18,8),amo6 decimal (18,8),ppu6 decimal (18,8),sum6 decimal (18,8),kind int,a_out decimal (18,8) not null,a_in decimal (18,8) not null,ppu  decimal (18,8) not null ,s_house varchar (50) not null,discount decimal (18,8) not null ,c_amount decimal (18,8) not null,bdate varchar (10) not null,payway varchar (5) not null,bkind varchar (15) not null,price  decimal (18,8) not null ,mmed  decimal (18,8) not null ,declaration varchar (300),scubnum varchar (20),fdiscount decimal (18,8) not null ,diskind int not null,msum decimal (18,8) not null ,profit decimal (18,8) not null ,transport decimal (18,8) not null ,place varchar (50),amo decimal (18,8) ,unite varchar (15),bname varchar (50),brank int,perprof varchar (20),gprof varchar (20),lpay varchar (20),lsel varchar (20),aco_bal varchar (20),opp_aco varchar (100),carde varchar(MAX),agent varchar (100),m_center varchar (100),m_discount varchar (100),m_tran varchar (100),v_end varchar (10),orderz int,air int)"
            ' Errors from this call, such as a name that is already taken, are dropped by the
            ' empty Catch that follows.
            txtCmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Creates a material line table in which quantity, unit, med, sum, store and general sum are
    ''' all varchar(50) text, plus a scom text column and an snum integer.
    ''' </summary>
    Public Sub insert_smat(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim txtCmd As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' The numeric-looking columns are text, so any arithmetic or sorting on them needs
            ' conversion by whoever reads them. For example, as text "10" sorts before "9".
            txtCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key ,material varchar (150),amo varchar (50),unite varchar (50),med varchar (50),ssum varchar (50), stor varchar (50),gen_sum varchar (50),scom varchar (150),snum int)"
            ' A failure is silently ignored by the empty Catch.
            txtCmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            ' The connection is released here even when the statement failed.
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates a table whose columns match those of insert_ranom exactly: deb, acount, decl, gsum,
    ''' scom and snum. Only the name passed in distinguishes the two.
    ''' </summary>
    Public Sub insert_sbon(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim txtCmd As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' For both routines to keep producing identical tables, this statement must change
            ' together with the one in insert_ranom.
            txtCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,deb varchar (50),acount varchar (150),decl varchar (300),gsum varchar (50),scom varchar (150),snum int)"
            ' An existing table name or a bad identifier raises an error here, which the empty
            ' Catch discards.
            txtCmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Creates a material table whose columns carry a _pro suffix. Compared with insert_smat it
    ''' adds per_amo, and it likewise stores quantities and sums as varchar(50) text alongside scom
    ''' and snum.
    ''' </summary>
    Public Sub insert_spromat(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim txtCmd As New SqlCommand("", oCmd.Connection)
        ' Open precedes Try, so a connection failure propagates to the caller instead of being
        ' ignored.
        oCmd.Connection.Open()
        Try
            ' All the _pro columns and per_amo are nullable varchar(50), so rows may leave any of
            ' them empty. Only serial, filled by the identity, is always present.
            txtCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key ,mat_pro varchar (150),amo_pro varchar (50),unite_pro varchar (50),per_amo varchar (50),med_pro varchar (50),sum_pro varchar (50), stor_pro varchar (50),gsum_pro varchar (50),scom varchar (150),snum int)"
            ' If this fails, nothing is reported, because the Catch below is empty.
            txtCmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            ' The connection closes here on both paths. oCmd keeps the closed connection after
            ' return.
            oCmd.Connection.Close()
        End Try

    End Sub

End Module
