' Creates SQL Server tables, and a whole database, for the rest of the form. Each insert_table
' method builds its own connection from one of CSUD, CSQD or CSDD and runs a single CREATE TABLE
' under the name the caller passes in. It then closes the connection, so the methods share no open
' state and can be called in any order. A failure is not returned to the caller; it appears only
' as a message box whose title carries a code distinct to each method. CreateDatabase follows the
' same pattern against CSMD and can drop a database of the same name before creating it.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Drawing.Printing


Partial Public Class Form132
    Inherits System.Windows.Forms.Form

 

    ''' <summary>
    ''' Creates the widest table here; all columns but the identity key are text, so any number,
    ''' flag or date stored in it must be converted by whoever reads it back.
    ''' </summary>
    Public Sub insert_table18(ByVal table_name As String)


        ' oCmd is a form-level field that every method here reassigns, so after a call it holds
        ' the last connection used; its own command text is never run, only its Connection is
        ' borrowed.
        oCmd = New SqlCommand

        ' The connection is constructed before the Try, so an exception raised while building it
        ' is not caught by this method's handler and escapes to the caller.
        oCmd.Connection = New SqlConnection(CSUD)

        ' cmdToExecute shares the connection object held by oCmd, so opening oCmd.Connection is
        ' what lets this command run.
        Dim cmdToExecute As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            ' Open sits inside the Try, so an unreachable server or a refused login is reported
            ' through the message box below rather than thrown.
            oCmd.Connection.Open()

            ' table_name is concatenated without brackets, so it must already be a valid SQL
            ' Server identifier. The key column is serial, an identity that starts at 1 and steps
            ' by 1. Five parallel groups of nine columns share suffixes, under prefixes b, s, rb,
            ' rs and fi, and get, pay, bal and dai each have the same six suffixes. bas1 to bas150
            ' are varchar(MAX), bas151 to bas290 are varchar(1200), and the total stays well below
            ' SQL Server's limit of 1,024 columns per table.
            cmdToExecute.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, bmony varchar(MAX), bbox varchar(MAX), fdate varchar(MAX), comp varchar(MAX), uname varchar(MAX), pass varchar(MAX), use_kind varchar(MAX), selp varchar(MAX), reselp varchar(MAX), payp varchar(MAX), repayp varchar(MAX), selw varchar(MAX), reselw varchar(MAX), payw varchar(MAX), repayw varchar(MAX), selbox varchar(MAX), reselbox varchar(MAX), paybox varchar(MAX), repaybox varchar(MAX),sbar varchar(MAX),bbar varchar(MAX),rsbar varchar(MAX),rbbar varchar(MAX),smony varchar(MAX),pmony varchar(MAX),rsmony varchar(MAX),rpmony varchar(MAX)," _
                                                    & "bbname varchar(MAX),bnshow varchar(MAX),bbshow varchar(MAX),bbashow varchar(MAX),bdnshow varchar(MAX),bpshow varchar(MAX),bushow varchar(MAX),bdshow varchar(MAX),bsshow varchar(MAX)," _
                                                    & "sbname varchar(MAX),snshow varchar(MAX),sbshow varchar(MAX),sbashow varchar(MAX),sdnshow varchar(MAX),spshow varchar(MAX),sushow varchar(MAX),sdshow varchar(MAX),ssshow varchar(MAX)," _
                                                    & "rbbname varchar(MAX),rbnshow varchar(MAX),rbbshow varchar(MAX),rbbashow varchar(MAX),rbdnshow varchar(MAX),rbpshow varchar(MAX),rbushow varchar(MAX),rbdshow varchar(MAX),rbsshow varchar(MAX)," _
                                                    & "rsbname varchar(MAX),rsnshow varchar(MAX),rsbshow varchar(MAX),rsbashow varchar(MAX),rsdnshow varchar(MAX),rspshow varchar(MAX),rsushow varchar(MAX),rsdshow varchar(MAX),rssshow varchar(MAX)," _
                                                    & "fibname varchar(MAX),finshow varchar(MAX),fibshow varchar(MAX),fibashow varchar(MAX),fidnshow varchar(MAX),fipshow varchar(MAX),fiushow varchar(MAX),fidshow varchar(MAX),fisshow varchar(MAX)," _
                                                    & "bunshow varchar(MAX),sunshow varchar(MAX),rbunshow varchar(MAX),rsunshow varchar(MAX),fiunshow varchar(MAX)," _
                                                    & "dailyss varchar(MAX),track varchar(MAX),d_payment varchar(MAX),fnumshow varchar(MAX),snumshow varchar(MAX),bnumshow varchar(MAX),rsnumshow varchar(MAX),rbnumshow varchar(MAX),tb_acount varchar(MAX),fraction varchar(MAX),sdis varchar(MAX),bdis varchar(MAX),rsdis varchar(MAX),rbdis varchar(MAX),m_enable varchar(MAX),m_sel varchar(MAX),m_buy varchar(MAX),m_resel varchar(MAX),m_rebuy varchar(MAX),m_fdis_b varchar(MAX),m_fdis_r varchar(MAX),m_sdis_s varchar(MAX),m_sdis_r varchar(MAX),m_tran_s varchar(MAX),m_tran_b varchar(MAX),m_tran_rs varchar(MAX),m_tran_rb varchar(MAX),m_fm varchar(MAX),agent_s varchar(MAX),b_not varchar(MAX),s_not varchar(MAX),rb_not varchar(MAX),rs_not varchar(MAX),f_not varchar(MAX),r_data varchar(MAX)," _
                                                    & "bond_box varchar(MAX),bond_nam varchar(MAX),bond_num varchar(MAX),bond_note varchar(MAX)," _
                                                    & "get_box varchar(MAX),get_nam varchar(MAX),get_num varchar(MAX),get_exbal varchar(MAX),get_nobal varchar(MAX),get_note varchar(MAX)," _
                                                    & "pay_box varchar(MAX),pay_nam varchar(MAX),pay_num varchar(MAX),pay_exbal varchar(MAX),pay_nobal varchar(MAX),pay_note varchar(MAX)," _
                                                    & "bal_box varchar(MAX),bal_nam varchar(MAX),bal_num varchar(MAX),bal_exbal varchar(MAX),bal_nobal varchar(MAX),bal_note varchar(MAX)," _
                                                    & "dai_box varchar(MAX),dai_nam varchar(MAX),dai_num varchar(MAX),dai_exbal varchar(MAX),dai_nobal varchar(MAX),dai_note varchar(MAX)," _
                                                    & "bnscub varchar(MAX),snscub varchar(MAX),rbnscub varchar(MAX),rsnscub varchar(MAX),fnscub varchar(MAX),use_valid varchar(MAX),ver_b varchar(MAX),skb varchar(MAX), sdf varchar(MAX),aml varchar(MAX), bas1 varchar(MAX), bas2 varchar(MAX), bas3 varchar(MAX),bas4 varchar(MAX),bas5 varchar(MAX),bas6 varchar(MAX),bas7 varchar(MAX),bas8 varchar(MAX),bas9 varchar(MAX),bas10 varchar(MAX),bas11 varchar(MAX), bas12 varchar(MAX), bas13 varchar(MAX),bas14 varchar(MAX),bas15 varchar(MAX),bas16 varchar(MAX),bas17 varchar(MAX),bas18 varchar(MAX),bas19 varchar(MAX),bas20 varchar(MAX),bas21 varchar(MAX), bas22 varchar(MAX), bas23 varchar(MAX),bas24 varchar(MAX),bas25 varchar(MAX),bas26 varchar(MAX),bas27 varchar(MAX),bas28 varchar(MAX),bas29 varchar(MAX),bas30 varchar(MAX),bas31 varchar(MAX), bas32 varchar(MAX), bas33 varchar(MAX),bas34 varchar(MAX),bas35 varchar(MAX),bas36 varchar(MAX),bas37 varchar(MAX),bas38 varchar(MAX),bas39 varchar(MAX),bas40 varchar(MAX),bas41 varchar(MAX), bas42 varchar(MAX), bas43 varchar(MAX),bas44 varchar(MAX),bas45 varchar(MAX),bas46 varchar(MAX),bas47 varchar(MAX),bas48 varchar(MAX),bas49 varchar(MAX),bas50 varchar(MAX), bas51 varchar(MAX), bas52 varchar(MAX), bas53 varchar(MAX),bas54 varchar(MAX),bas55 varchar(MAX),bas56 varchar(MAX),bas57 varchar(MAX),bas58 varchar(MAX),bas59 varchar(MAX),bas60 varchar(MAX), bas61 varchar(MAX), bas62 varchar(MAX), bas63 varchar(MAX),bas64 varchar(MAX),bas65 varchar(MAX),bas66 varchar(MAX),bas67 varchar(MAX),bas68 varchar(MAX),bas69 varchar(MAX),bas70 varchar(MAX), bas71 varchar(MAX), bas72 varchar(MAX), bas73 varchar(MAX),bas74 varchar(MAX),bas75 varchar(MAX),bas76 varchar(MAX),bas77 varchar(MAX),bas78 varchar(MAX),bas79 varchar(MAX),bas80 varchar(MAX), bas81 varchar(MAX), bas82 varchar(MAX), bas83 varchar(MAX),bas84 varchar(MAX),bas85 varchar(MAX),bas86 varchar(MAX),bas87 varchar(MAX),bas88 varchar(MAX),bas89 varchar(MAX),bas90 varchar(MAX), bas91 varchar(MAX), bas92 varchar(MAX), bas93 varchar(MAX),bas94 varchar(MAX),bas95 varchar(MAX),bas96 varchar(MAX),bas97 varchar(MAX),bas98 varchar(MAX),bas99 varchar(MAX),bas100 varchar(MAX), bas101 varchar(MAX), bas102 varchar(MAX), bas103 varchar(MAX),bas104 varchar(MAX),bas105 varchar(MAX),bas106 varchar(MAX),bas107 varchar(MAX),bas108 varchar(MAX),bas109 varchar(MAX),bas110 varchar(MAX), bas111 varchar(MAX), bas112 varchar(MAX), bas113 varchar(MAX),bas114 varchar(MAX),bas115 varchar(MAX),bas116 varchar(MAX),bas117 varchar(MAX),bas118 varchar(MAX),bas119 varchar(MAX),bas120 varchar(MAX), bas121 varchar(MAX), bas122 varchar(MAX), bas123 varchar(MAX),bas124 varchar(MAX),bas125 varchar(MAX),bas126 varchar(MAX),bas127 varchar(MAX),bas128 varchar(MAX),bas129 varchar(MAX),bas130 varchar(MAX), bas131 varchar(MAX), bas132 varchar(MAX), bas133 varchar(MAX),bas134 varchar(MAX),bas135 varchar(MAX),bas136 varchar(MAX),bas137 varchar(MAX),bas138 varchar(MAX),bas139 varchar(MAX),bas140 varchar(MAX), bas141 varchar(MAX), bas142 varchar(MAX), bas143 varchar(MAX),bas144 varchar(MAX),bas145 varchar(MAX),bas146 varchar(MAX),bas147 varchar(MAX),bas148 varchar(MAX),bas149 varchar(MAX),bas150 varchar(MAX), bas151 varchar (1200) ,bas152 varchar (1200) ,bas153 varchar (1200) ,bas154 varchar (1200),bas155 varchar (1200),bas156 varchar (1200),bas157 varchar (1200),bas158 varchar (1200),bas159 varchar (1200),bas160 varchar (1200),bas161 varchar (1200),bas162 varchar (1200),bas163 varchar (1200),bas164 varchar (1200),bas165 varchar (1200),bas166 varchar (1200),bas167 varchar (1200),bas168 varchar (1200),bas169 varchar (1200),bas170 varchar (1200),bas171 varchar (1200),bas172 varchar (1200),bas173 varchar (1200) ,bas174 varchar (1200) ,bas175 varchar (1200)  ,bas176 varchar (1200) ,bas177 varchar (1200)  ,bas178 varchar (1200) ,bas179 varchar (1200) ,bas180 varchar (1200) ,bas181 varchar (1200) ,bas182 varchar (1200)  ,bas183 varchar (1200)  ,bas184 varchar (1200),bas185 varchar (1200),bas186 varchar (1200)  ,bas187 varchar (1200) ,bas188 varchar (1200)  ,bas189 varchar (1200)  ,bas190 varchar (1200)  ,bas191 varchar (1200),bas192 varchar (1200) , bas193 varchar (1200),bas194 varchar (1200),bas195 varchar (1200),bas196 varchar (1200),bas197 varchar (1200),bas198 varchar (1200),bas199 varchar (1200),bas200 varchar (1200), bas201 varchar (1200) ,bas202 varchar (1200) ,bas203 varchar (1200) ,bas204 varchar (1200),bas205 varchar (1200),bas206 varchar (1200),bas207 varchar (1200),bas208 varchar (1200),bas209 varchar (1200),bas210 varchar (1200),bas211 varchar (1200),bas212 varchar (1200),bas213 varchar (1200),bas214 varchar (1200),bas215 varchar (1200),bas216 varchar (1200),bas217 varchar (1200),bas218 varchar (1200),bas219 varchar (1200),bas220 varchar (1200),bas221 varchar (1200),bas222 varchar (1200),bas223 varchar (1200) ,bas224 varchar (1200) ,bas225 varchar (1200)  ,bas226 varchar (1200) ,bas227 varchar (1200)  ,bas228 varchar (1200) ,bas229 varchar (1200) ,bas230 varchar (1200) ,bas231 varchar (1200) ,bas232 varchar (1200)  ,bas233 varchar (1200)  ,bas234 varchar (1200),bas235 varchar (1200),bas236 varchar (1200)  ,bas237 varchar (1200) ,bas238 varchar (1200)  ,bas239 varchar (1200)  ,bas240 varchar (1200)  ,bas241 varchar (1200),bas242 varchar (1200) , bas243 varchar (1200),bas244 varchar (1200),bas245 varchar (1200),bas246 varchar (1200),bas247 varchar (1200),bas248 varchar (1200),bas249 varchar (1200),bas250 varchar (1200), bas251 varchar (1200) ,bas252 varchar (1200) ,bas253 varchar (1200) ,bas254 varchar (1200),bas255 varchar (1200),bas256 varchar (1200),bas257 varchar (1200),bas258 varchar (1200),bas259 varchar (1200),bas260 varchar (1200),bas261 varchar (1200),bas262 varchar (1200),bas263 varchar (1200),bas264 varchar (1200),bas265 varchar (1200),bas266 varchar (1200),bas267 varchar (1200),bas268 varchar (1200),bas269 varchar (1200),bas270 varchar (1200),bas271 varchar (1200),bas272 varchar (1200),bas273 varchar (1200) ,bas274 varchar (1200) ,bas275 varchar (1200)  ,bas276 varchar (1200) ,bas277 varchar (1200)  ,bas278 varchar (1200) ,bas279 varchar (1200) ,bas280 varchar (1200) ,bas281 varchar (1200) ,bas282 varchar (1200)  ,bas283 varchar (1200)  ,bas284 varchar (1200),bas285 varchar (1200),bas286 varchar (1200)  ,bas287 varchar (1200) ,bas288 varchar (1200)  ,bas289 varchar (1200)  ,bas290 varchar (1200))"

            ' Running CREATE TABLE for a name that already exists raises a SqlException, which
            ' lands in the Catch, so calling this twice shows an error instead of altering the
            ' table.
            cmdToExecute.ExecuteNonQuery()

        Catch ex As Exception

            ' The handler only shows the message; the method then ends normally, so callers cannot
            ' tell success from failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1205")

        Finally

            ' Finally runs on both paths; closing a connection that never opened does nothing, so
            ' a failed Open still reaches here without a second error.
            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Uses the CSQD connection string rather than CSUD, so the table is created wherever CSQD
    ''' points.
    ''' </summary>
    Public Sub insert_table19(ByVal table_name As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmdToExecute As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()

            ' All five data columns are nullable varchar(300), so inserts may omit any of them,
            ' and longer text is rejected by SQL Server with a truncation error.
            cmdToExecute.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, debt varchar (300), credit varchar (300),acount varchar (300), declaration varchar (300), dedate varchar (300))"

            cmdToExecute.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1148")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Same create-and-close pattern on CSQD, with a differently named key column.
    ''' </summary>
    Public Sub insert_table20(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmdToExecute As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()


            ' The identity key here is serial1, not serial, so code that orders or deletes by key
            ' must use that name. bal1 to bal4 and sum1 and sum2 are text like every other column,
            ' so numeric work needs conversion on read.
            cmdToExecute.CommandText = "create table " & table_name & "(serial1 int not null Identity (1,1) primary key, bnote varchar (300), ddate varchar (300) ,bnumber varchar (300), bkind varchar (300), gacount varchar (300), comp varchar (300), comn varchar (300), bal1 varchar (300), bal2 varchar (300), bal3 varchar (300), bal4 varchar (300), sum1 varchar (300), sum2 varchar (300))"

            cmdToExecute.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1149")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Creates a table on CSQD with seven nullable varchar(300) data columns.
    ''' </summary>
    Public Sub insert_table21(ByVal table_name As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmdToExecute As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()

            ' Amounts, unit prices, sums and discounts are all stored as varchar(300), so any
            ' arithmetic on them happens after conversion in the reading code.
            cmdToExecute.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, material varchar (300), amount varchar (300), unit varchar (300),ppu varchar (300), msum varchar (300),  discount varchar (300), s_house varchar (300))"

            cmdToExecute.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1150")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub

   
    ''' <summary>
    ''' Creates a table on CSQD that also keys on serial1.
    ''' </summary>
    Public Sub insert_table22(ByVal table_name As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmdToExecute As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()

            ' Every column is varchar(350) except declaration, which allows 500 characters;
            ' several names come in pairs, such as bnumber and bnumber1 or balafter and balafter1,
            ' each pair getting the same width.
            cmdToExecute.CommandText = "create table " & table_name & "(serial1 int not null Identity (1,1) primary key, bname varchar (350), acount1 varchar (350), abalance varchar (350), abalance1 varchar (350), bnumber varchar (350), bnumber1 varchar (350), scubnum varchar (350), lnumber varchar (350), lnumber1 varchar (350), payway varchar (350), payway1 varchar (350), declaration varchar (500), dedate varchar (350), bsum varchar (350), fdiscount varchar (350), price varchar (350), balafter varchar (350), balafter1 varchar (350), b_not varchar (350))"

            cmdToExecute.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1151")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Creates a table on CSQD where, unlike the tables above, every data column is declared not
    ''' null.
    ''' </summary>
    Public Sub insert_table23(ByVal table_name As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmdToExecute As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()

            ' Because all five data columns are not null, an insert must supply each one or SQL
            ' Server rejects the row. debt, credit, sdebt and scredit allow only 20 characters, so
            ' a value such as a 21-character formatted number fails to insert.
            cmdToExecute.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, acount1 varchar (200) not null,debt varchar (20) not null,credit varchar (20) not null,sdebt varchar (20) not null,scredit varchar (20) not null)"

            cmdToExecute.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1152")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Creates the same five-column layout as insert_table23 plus one extra column.
    ''' </summary>
    Public Sub insert_table233(ByVal table_name As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmdToExecute As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()

            ' cchek is the only int column in this file and is nullable, so rows can be inserted
            ' without it while the other five stay mandatory.
            cmdToExecute.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, acount1 varchar (200) not null,debt varchar (20) not null,credit varchar (20) not null,sdebt varchar (20) not null,scredit varchar (20) not null, cchek int)"

            cmdToExecute.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1153")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Creates the insert_table23 layout with a trailing fraction column.
    ''' </summary>
    Public Sub insert_table333(ByVal table_name As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmdToExecute As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()

            ' fraction is nullable varchar(150), so existing insert statements that list only the
            ' five required columns still work against this table.
            cmdToExecute.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, acount1 varchar (200) not null,debt varchar (20) not null,credit varchar (20) not null,sdebt varchar (20) not null,scredit varchar (20) not null,fraction varchar (150) )"

            cmdToExecute.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1154")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Creates a table on CSQD with short, nullable text columns.
    ''' </summary>
    Public Sub insert_table24(ByVal table_name As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmdToExecute As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()

            ' date1, date2 and rate are capped at 10 characters, so a date held in a ten-character
            ' form such as dd/MM/yyyy fits exactly and anything longer fails to insert. acount1
            ' allows 50 characters here against 200 in the insert_table23 layout, so copying a
            ' longer account value across raises a truncation error.
            cmdToExecute.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, acount1 varchar (50) , balance varchar (20) ,lastdebt varchar (20),date1 varchar (10) ,lastcredit varchar (20),date2 varchar (10) ,rate varchar (10) )"

            cmdToExecute.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1155")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Creates a small table on CSQD keyed on serial1.
    ''' </summary>
    Public Sub insert_table244(ByVal table_name As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmdToExecute As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()

            ' amo and unite take up to 50 characters each, name1 and stor up to 100, and all four
            ' are nullable.
            cmdToExecute.CommandText = "create table " & table_name & "(serial1 int not null Identity (1,1) primary key, name1 varchar (100),  amo varchar (50), unite varchar (50),  stor varchar (100) )"

            cmdToExecute.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1156")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Switches to the CSDD connection string; the remaining insert_table methods all create their
    ''' tables through it.
    ''' </summary>
    Public Sub insert_table10(ByVal table_name As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSDD)

        Dim cmdToExecute As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()

            ' Every data column is varchar(MAX), so no length check applies on insert.
            cmdToExecute.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, dname varchar(MAX), usname varchar(MAX), comp varchar(MAX), pass varchar(MAX), ldate varchar(MAX), itime varchar(MAX), otime varchar(MAX))"

            cmdToExecute.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1138")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Creates a table on CSDD with ten generic varchar(MAX) columns.
    ''' </summary>
    Public Sub insert_table68(ByVal table_name As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSDD)

        Dim cmdToExecute As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()

            ' The columns are numbered bak1 to bak10 with no other meaning in the schema, so
            ' readers rely on position-style names.
            cmdToExecute.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, bak1 varchar(MAX), bak2 varchar(MAX), bak3 varchar(MAX), bak4 varchar(MAX), bak5 varchar(MAX), bak6 varchar(MAX), bak7 varchar(MAX), bak8 varchar(MAX), bak9 varchar(MAX), bak10 varchar(MAX))"

            cmdToExecute.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2252")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Creates a ten-column varchar(MAX) table on CSDD using the sys prefix.
    ''' </summary>
    Public Sub insert_table69(ByVal table_name As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSDD)

        Dim cmdToExecute As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()

            ' The eighth data column is named bak8, not sys8, so any query against this table must
            ' use that name for it.
            cmdToExecute.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, sys1 varchar(MAX), sys2 varchar(MAX), sys3 varchar(MAX), sys4 varchar(MAX), sys5 varchar(MAX), sys6 varchar(MAX), sys7 varchar(MAX), bak8 varchar(MAX), sys9 varchar(MAX), sys10 varchar(MAX))"

            cmdToExecute.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2520")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Creates a table on CSDD with 29 nullable text columns.
    ''' </summary>
    Public Sub insert_table49(ByVal table_name As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSDD)

        Dim cmdToExecute As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()

            ' Every column is varchar(200) except regnum5, which allows only 10 characters, so a
            ' value of 11 or more characters in that field fails the insert.
            cmdToExecute.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, nname varchar (200), company varchar (200), job varchar (200), state varchar (200), phon1 varchar (200), phon2 varchar (200), mobil varchar (200), fax varchar (200), rdate varchar (200), unum1 varchar (200), unum2  varchar (200),unum3  varchar (200), unum4 varchar (200),unum5  varchar (200), regnum1 varchar (200), regnum2  varchar (200),regnum3  varchar (200), regnum4 varchar (200),regnum5  varchar (10),reg1  varchar (200),reg2  varchar (200),reg3  varchar (200),reg4  varchar (200),reg5  varchar (200),reg6  varchar (200),reg7  varchar (200),reg8  varchar (200),reg9  varchar (200),reg10  varchar (200)) "

            cmdToExecute.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1139")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
   
    ''' <summary>
    ''' Creates a database named dbName through the CSMD connection. When dropExistent is True, the
    ''' default, any existing database of that name is dropped first, together with all its data.
    ''' </summary>
    Public Sub CreateDatabase(ByVal connString As String, ByVal dbName As String, Optional ByVal dropExistent As Boolean = True)

        ' The connection is constructed before the Try, so only errors from the commands and from
        ' Open reach the message box.
        Dim conn As New SqlConnection(CSMD)
        Try


            ' Doubling any closing bracket keeps dbName inside one bracketed identifier; for
            ' example a]b becomes [a]]b]. The command is built here but runs only after the
            ' optional drop below.
            Dim comm As New SqlCommand("CREATE DATABASE [" & Replace(dbName, "]", "]]") & "]", conn)

            ' Both commands share this single open connection, so the drop and the create run one
            ' after the other on it.
            conn.Open()

            If dropExistent Then
                ' The name goes into an N'...' literal with single quotes doubled, so o'x becomes
                ' N'o''x'; the IF EXISTS guard makes the drop a no-op when no such database
                ' exists. DROP DATABASE fails while other sessions are connected to that database,
                ' and the Catch then skips the create.
                Dim comm2 As New SqlCommand("IF EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & Replace(dbName, "'", "''") & "') DROP DATABASE [" & Replace(dbName, "]", "]]") & "]", conn)
                comm2.ExecuteNonQuery()

            End If

            ' With dropExistent False and the name already taken, CREATE DATABASE raises an error,
            ' which is shown in the message box and not raised to the caller.
            comm.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1340")

        Finally
            ' Runs whether the commands succeeded or not, so the connection to CSMD is always
            ' released before returning.
            conn.Close()


        End Try

    End Sub

   
End Class
