' Creates SQL Server tables with fixed column layouts, each under a name the caller passes in.
' Every method runs the same steps: it stores a new command and connection in the form field oCmd,
' binds a second command cmd to that connection, opens it, runs one CREATE TABLE, shows any error
' in a message box with its own caption code, and closes the connection in Finally. The methods
' share only oCmd and the connection-string fields, so they can be called in any order. None
' returns a result, so a caller cannot tell success from failure. Each table starts with an
' identity primary key that counts up from 1.
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports System.Data.SqlClient
Imports System.Net.NetworkCredential
Imports System.Management
Imports DevComponents.DotNetBar.SuperGrid
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.IO.Ports
Imports Drarador.Form1
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Windows.Forms.DataVisualization.Charting
Imports JbsaPrintDataGridView
Imports SHDocVw
Imports System.Data.OleDb
Imports DevComponents.DotNetBar

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a table on the CSDD connection with the serial key plus 17 nullable varchar(MAX) text
    ''' columns: seven named ones (dname to otime) and dba01 to dba10.
    ''' </summary>
    Sub insert_table10(table_name As String)
        ' oCmd is replaced on every call, so after any of these methods returns, the field points
        ' at that call's command and connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSDD)
        ' The SQL runs through cmd. oCmd only carries the shared connection, which is what the
        ' Finally block closes.
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            ' Open sits inside Try, so a wrong connection string or an unreachable server goes to
            ' the Catch and is shown, not raised to the caller.
            oCmd.Connection.Open()
            ' table_name is joined into the statement as written, so it must be a valid identifier
            ' not yet used in that database. An existing name makes CREATE TABLE fail and the
            ' error lands in the Catch. ldate, itime and otime are text, so the database compares
            ' them as strings, for example "10" sorts before "9".
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, dname varchar(MAX), usname varchar(MAX), comp varchar(MAX), pass varchar(MAX), ldate varchar(MAX), itime varchar(MAX), otime varchar(MAX), dba01 varchar(MAX), dba02 varchar(MAX), dba03 varchar(MAX), dba04 varchar(MAX), dba05 varchar(MAX), dba06 varchar(MAX), dba07 varchar(MAX), dba08 varchar(MAX), dba09 varchar(MAX), dba10 varchar(MAX))"
            ' For a CREATE TABLE, ExecuteNonQuery returns -1. The value is not used.
            cmd.ExecuteNonQuery()
        Catch tt As Exception
            ' The exception ends here. The caption code is the only clue to which method failed,
            ' and the caller carries on as if the table had been made.
            MsgBox(tt.Message, MsgBoxStyle.Exclamation, "DorroRio - A1138")
        Finally
            ' Runs on both success and failure. Closing a SqlConnection that never opened does not
            ' throw, so a failed Open causes no second error here.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as insert_table10 on the CSDD connection. The table has serial plus ten nullable
    ''' varchar(MAX) columns, bak1 to bak10.
    ''' </summary>
    Sub insert_table68(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSDD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, bak1 varchar(MAX), bak2 varchar(MAX), bak3 varchar(MAX), bak4 varchar(MAX), bak5 varchar(MAX), bak6 varchar(MAX), bak7 varchar(MAX), bak8 varchar(MAX), bak9 varchar(MAX), bak10 varchar(MAX))"
            cmd.ExecuteNonQuery()
        Catch tt As Exception
            MsgBox(tt.Message, MsgBoxStyle.Exclamation, "DorroRio - A2252")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same shape as insert_table68, with columns sys1 to sys10. The exception is the eighth
    ''' column, which is named bak8, so there is no sys8 and code that reads or writes that column
    ''' by name must use bak8.
    ''' </summary>
    Sub insert_table69(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSDD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, sys1 varchar(MAX), sys2 varchar(MAX), sys3 varchar(MAX), sys4 varchar(MAX), sys5 varchar(MAX), sys6 varchar(MAX), sys7 varchar(MAX), bak8 varchar(MAX), sys9 varchar(MAX), sys10 varchar(MAX))"
            cmd.ExecuteNonQuery()
        Catch tt As Exception
            ' insert_table71 uses the same caption code A2520, so the dialog alone does not show
            ' which of the two methods failed.
            MsgBox(tt.Message, MsgBoxStyle.Exclamation, "DorroRio - A2520")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Ten text columns tbt01 to tbt10 on the CSDD connection. All are varchar(300) except tbt08,
    ''' which is varchar(MAX). Under SQL Server's default settings, a 301-character value is refused
    ''' by tbt01 but accepted by tbt08.
    ''' </summary>
    Sub insert_table71(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSDD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, tbt01 varchar(300), tbt02 varchar(300), tbt03 varchar(300), tbt04 varchar(300), tbt05 varchar(300), tbt06 varchar(300), tbt07 varchar(300), tbt08 varchar(MAX), tbt09 varchar(300), tbt10 varchar(300))"
            cmd.ExecuteNonQuery()
        Catch tt As Exception
            MsgBox(tt.Message, MsgBoxStyle.Exclamation, "DorroRio - A2520")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a 29-column contact-style layout on CSDD: nine named fields (nname to rdate), unum1
    ''' to unum5, regnum1 to regnum5, and reg1 to reg10. All are nullable.
    ''' </summary>
    Sub insert_table49(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSDD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Every column is varchar(200) except regnum5, which is varchar(10). An 11-character
            ' value therefore fails on insert into regnum5 while regnum1 to regnum4 take up to
            ' 200.
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, nname varchar (200), company varchar (200), job varchar (200), state varchar (200), phon1 varchar (200), phon2 varchar (200), mobil varchar (200), fax varchar (200), rdate varchar (200), unum1 varchar (200), unum2  varchar (200),unum3  varchar (200), unum4 varchar (200),unum5  varchar (200), regnum1 varchar (200), regnum2  varchar (200),regnum3  varchar (200), regnum4 varchar (200),regnum5  varchar (10),reg1  varchar (200),reg2  varchar (200),reg3  varchar (200),reg4  varchar (200),reg5  varchar (200),reg6  varchar (200),reg7  varchar (200),reg8  varchar (200),reg9  varchar (200),reg10  varchar (200)) "
            cmd.ExecuteNonQuery()
        Catch tt As Exception
            MsgBox(tt.Message, MsgBoxStyle.Exclamation, "DorroRio - A1139")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' From here through insert_table17 the tables go to the CSQD connection string, not CSDD.
    ''' acount is required, and sum1 to sum8 are decimal(18,8): 18 digits with 8 after the point
    ''' leave 10 before it. The largest value is 9999999999.99999999, and 12345678901 overflows on
    ''' insert.
    ''' </summary>
    Sub insert_table11(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, acount varchar (300) not null, sum1 decimal (18,8), sum2 decimal (18,8), sum3 decimal (18,8), sum4 decimal (18,8), sum5 decimal (18,8) , sum6 decimal (18,8), sum7 decimal (18,8), sum8 decimal (18,8))"
            cmd.ExecuteNonQuery()
        Catch tt As Exception
            MsgBox(tt.Message, MsgBoxStyle.Exclamation, "DorroRio - A1140")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same acount key column as insert_table11, but deb1 to deb8 are varchar(300) text, not
    ''' decimals. The database does no numeric checking, so any totals must convert the values
    ''' first.
    ''' </summary>
    Sub insert_table12(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, acount varchar (300) not null, deb1 varchar (300),  deb2 varchar (300), deb3 varchar (300),  deb4 varchar (300), deb5 varchar (300), deb6 varchar (300), deb7 varchar (300), deb8 varchar (300))"
            cmd.ExecuteNonQuery()
        Catch tt As Exception
            MsgBox(tt.Message, MsgBoxStyle.Exclamation, "DorroRio - A1141")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors insert_table12 with cre1 to cre8. The key is named serial1 and the required account
    ''' column acount1, so queries written for serial or acount do not match this table.
    ''' </summary>
    Sub insert_table13(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & table_name & "(serial1 int not null Identity (1,1) primary key, acount1 varchar (300) not null, cre1 varchar (300),  cre2 varchar (300), cre3 varchar (300),  cre4 varchar (300), cre5 varchar (300), cre6 varchar (300), cre7 varchar (300), cre8 varchar (300))"
            cmd.ExecuteNonQuery()
        Catch tt As Exception
            MsgBox(tt.Message, MsgBoxStyle.Exclamation, "DorroRio - A1142")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Holds a debit side (acount1, deb1 to deb8) and a credit side (acount2, cre1 to cre8) in one
    ''' row. Both account columns are NOT NULL, so every insert must give a value for each. The key
    ''' here is plain serial.
    ''' </summary>
    Sub insert_table14(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, acount1 varchar (300) not null, deb1 varchar (300),  deb2 varchar (300), deb3 varchar (300),  deb4 varchar (300), deb5 varchar (300), deb6 varchar (300), deb7 varchar (300), deb8 varchar (300), acount2 varchar (300) not null, cre1 varchar (300),  cre2 varchar (300), cre3 varchar (300),  cre4 varchar (300), cre5 varchar (300), cre6 varchar (300), cre7 varchar (300), cre8 varchar (300))"
            cmd.ExecuteNonQuery()
        Catch tt As Exception
            MsgBox(tt.Message, MsgBoxStyle.Exclamation, "DorroRio - A1143")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Key serial2 with nine nullable varchar(300) columns: bal1 to bal3, qkind, fdate, edate,
    ''' acount, cdat and camount. The dates and the amount are text, so comparing them in SQL
    ''' compares strings.
    ''' </summary>
    Sub insert_table15(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & table_name & "(serial2 int not null Identity (1,1) primary key, bal1 varchar (300),  bal2 varchar (300), bal3 varchar (300),  qkind varchar (300), fdate varchar (300), edate varchar (300) , acount varchar (300), cdat varchar (300), camount varchar (300) )"
            cmd.ExecuteNonQuery()
        Catch tt As Exception
            MsgBox(tt.Message, MsgBoxStyle.Exclamation, "DorroRio - A1144")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as insert_table15 but with bal1 to bal8 before qkind. Reads by name work on both
    ''' tables, but reads by position shift by five after bal3. For example, qkind is column index 4
    ''' in insert_table15's table and index 9 here.
    ''' </summary>
    Sub insert_table_rh6(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & table_name & "(serial2 int not null Identity (1,1) primary key, bal1 varchar (300),  bal2 varchar (300), bal3 varchar (300), bal4 varchar (300), bal5 varchar (300), bal6 varchar (300), bal7 varchar (300), bal8 varchar (300) , qkind varchar (300), fdate varchar (300), edate varchar (300) , acount varchar (300), cdat varchar (300), camount varchar (300) )"
            cmd.ExecuteNonQuery()
        Catch tt As Exception
            MsgBox(tt.Message, MsgBoxStyle.Exclamation, "DorroRio - A1145")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Mixes types. debt and credit are nullable decimal(18,8), while bnumber (int), dbalance,
    ''' mname, ppu, msum and amount are NOT NULL. An insert that leaves out any of these six fails.
    ''' mname is limited to 50 characters, and bnumber to the int range, up to 2147483647.
    ''' </summary>
    Sub insert_table16(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, debt decimal (18,8), credit decimal (18,8), declaration varchar (300), dedate varchar (300), bnumber int not null, dbalance decimal (18,8) not null, mname varchar (50) not null, ppu decimal (18,8) not null, msum decimal (18,8) not null, amount decimal (18,8) not null)"
            cmd.ExecuteNonQuery()
        Catch tt As Exception
            MsgBox(tt.Message, MsgBoxStyle.Exclamation, "DorroRio - A1146")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shares its first six column names with insert_table16, but every column here is nullable
    ''' varchar(300), plus tebook1 to tebook3. Any subset of columns can be inserted, and numbers
    ''' are stored as text.
    ''' </summary>
    Sub insert_table17(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, debt varchar (300), credit varchar (300), declaration varchar (300), dedate varchar (300), bnumber varchar (300), dbalance varchar (300),tebook1 varchar (300),tebook2 varchar (300),tebook3 varchar (300))"
            cmd.ExecuteNonQuery()
        Catch tt As Exception
            MsgBox(tt.Message, MsgBoxStyle.Exclamation, "DorroRio - A1147")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The only method using the CSUD connection string. It builds one wide table: serial, then
    ''' named columns from bmony through aml, then bas1 to bas290.
    ''' </summary>
    Sub insert_table18(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Every column after serial is nullable varchar(200). An insert that names only some
            ' columns leaves the rest NULL, and a value over 200 characters is refused under the
            ' default settings.
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, bmony   varchar(200), bbox   varchar(200), fdate   varchar(200), comp   varchar(200), uname   varchar(200), pass   varchar(200), use_kind   varchar(200), selp   varchar(200), reselp   varchar(200), payp   varchar(200), repayp   varchar(200), selw   varchar(200), reselw   varchar(200), payw   varchar(200), repayw   varchar(200), selbox   varchar(200), reselbox   varchar(200), paybox   varchar(200), repaybox   varchar(200),sbar   varchar(200),bbar   varchar(200),rsbar   varchar(200),rbbar   varchar(200),smony   varchar(200),pmony   varchar(200),rsmony   varchar(200),rpmony   varchar(200),bbname   varchar(200),bnshow   varchar(200),bbshow   varchar(200),bbashow   varchar(200),bdnshow   varchar(200),bpshow   varchar(200),bushow   varchar(200),bdshow   varchar(200),bsshow   varchar(200),sbname   varchar(200),snshow   varchar(200),sbshow   varchar(200),sbashow   varchar(200),sdnshow   varchar(200),spshow   varchar(200),sushow   varchar(200),sdshow   varchar(200),ssshow   varchar(200),rbbname   varchar(200),rbnshow   varchar(200),rbbshow   varchar(200),rbbashow   varchar(200),rbdnshow   varchar(200),rbpshow   varchar(200),rbushow   varchar(200),rbdshow   varchar(200),rbsshow   varchar(200),rsbname   varchar(200),rsnshow   varchar(200),rsbshow   varchar(200),rsbashow   varchar(200),rsdnshow   varchar(200),rspshow   varchar(200),rsushow   varchar(200),rsdshow   varchar(200),rssshow   varchar(200),fibname   varchar(200),finshow   varchar(200),fibshow   varchar(200),fibashow   varchar(200),fidnshow   varchar(200),fipshow   varchar(200),fiushow   varchar(200),fidshow   varchar(200),fisshow   varchar(200),bunshow   varchar(200),sunshow   varchar(200),rbunshow   varchar(200),rsunshow   varchar(200),fiunshow   varchar(200),dailyss   varchar(200),track   varchar(200),d_payment   varchar(200),fnumshow   varchar(200),snumshow   varchar(200),bnumshow   varchar(200),rsnumshow   varchar(200),rbnumshow   varchar(200),tb_acount   varchar(200),fraction   varchar(200),sdis   varchar(200),bdis   varchar(200),rsdis   varchar(200),rbdis   varchar(200),m_enable   varchar(200),m_sel   varchar(200),m_buy   varchar(200),m_resel   varchar(200),m_rebuy   varchar(200),m_fdis_b   varchar(200),m_fdis_r   varchar(200),m_sdis_s   varchar(200),m_sdis_r   varchar(200),m_tran_s   varchar(200),m_tran_b   varchar(200),m_tran_rs   varchar(200),m_tran_rb   varchar(200),m_fm   varchar(200),agent_s   varchar(200),b_not   varchar(200),s_not   varchar(200),rb_not   varchar(200),rs_not   varchar(200),f_not   varchar(200),r_data   varchar(200),bond_box   varchar(200),bond_nam   varchar(200),bond_num   varchar(200),bond_note   varchar(200),get_box   varchar(200),get_nam   varchar(200),get_num   varchar(200),get_exbal   varchar(200),get_nobal   varchar(200),get_note   varchar(200),pay_box   varchar(200),pay_nam   varchar(200),pay_num   varchar(200),pay_exbal   varchar(200),pay_nobal   varchar(200),pay_note   varchar(200),bal_box   varchar(200),bal_nam   varchar(200),bal_num   varchar(200),bal_exbal   varchar(200),bal_nobal   varchar(200),bal_note   varchar(200),dai_box   varchar(200),dai_nam   varchar(200),dai_num   varchar(200),dai_exbal   varchar(200),dai_nobal   varchar(200),dai_note   varchar(200),bnscub   varchar(200),snscub   varchar(200),rbnscub   varchar(200),rsnscub   varchar(200),fnscub   varchar(200),use_valid   varchar(200),ver_b   varchar(200),skb   varchar(200), sdf   varchar(200),aml   varchar(200), bas1   varchar(200), bas2   varchar(200), bas3   varchar(200),bas4   varchar(200),bas5   varchar(200),bas6   varchar(200),bas7   varchar(200),bas8   varchar(200),bas9   varchar(200),bas10   varchar(200),bas11   varchar(200), bas12   varchar(200), bas13   varchar(200),bas14   varchar(200),bas15   varchar(200),bas16   varchar(200),bas17   varchar(200),bas18   varchar(200),bas19   varchar(200),bas20   varchar(200),bas21   varchar(200), bas22 varchar(200), bas23   varchar(200),bas24   varchar(200),bas25   varchar(200),bas26   varchar(200),bas27   varchar(200),bas28   varchar(200),bas29   varchar(200),bas30   varchar(200),bas31   varchar(200), bas32   varchar(200), bas33   varchar(200),bas34   varchar(200),bas35   varchar(200),bas36   varchar(200),bas37   varchar(200),bas38   varchar(200),bas39   varchar(200),bas40   varchar(200),bas41   varchar(200), bas42   varchar(200), bas43   varchar(200),bas44   varchar(200),bas45   varchar(200),bas46   varchar(200),bas47   varchar(200),bas48   varchar(200),bas49   varchar(200),bas50   varchar(200), bas51   varchar(200), bas52   varchar(200), bas53   varchar(200),bas54   varchar(200),bas55   varchar(200),bas56   varchar(200),bas57   varchar(200),bas58   varchar(200),bas59   varchar(200),bas60   varchar(200), bas61   varchar(200), bas62   varchar(200), bas63   varchar(200),bas64   varchar(200),bas65   varchar(200),bas66   varchar(200),bas67   varchar(200),bas68   varchar(200),bas69   varchar(200),bas70   varchar(200), bas71   varchar(200), bas72   varchar(200), bas73   varchar(200),bas74   varchar(200),bas75   varchar(200),bas76   varchar(200),bas77   varchar(200),bas78   varchar(200),bas79   varchar(200),bas80   varchar(200), bas81   varchar(200), bas82   varchar(200), bas83   varchar(200),bas84   varchar(200),bas85   varchar(200),bas86   varchar(200),bas87   varchar(200),bas88   varchar(200),bas89   varchar(200),bas90   varchar(200), bas91   varchar(200), bas92   varchar(200), bas93   varchar(200),bas94   varchar(200),bas95   varchar(200),bas96   varchar(200),bas97   varchar(200),bas98   varchar(200),bas99   varchar(200),bas100   varchar(200), bas101   varchar(200), bas102   varchar(200), bas103   varchar(200),bas104   varchar(200),bas105   varchar(200),bas106   varchar(200),bas107   varchar(200),bas108   varchar(200),bas109   varchar(200),bas110   varchar(200), bas111   varchar(200), bas112   varchar(200), bas113   varchar(200),bas114   varchar(200),bas115   varchar(200),bas116   varchar(200),bas117   varchar(200),bas118   varchar(200),bas119   varchar(200),bas120   varchar(200), bas121   varchar(200), bas122   varchar(200), bas123   varchar(200),bas124   varchar(200),bas125   varchar(200),bas126   varchar(200),bas127   varchar(200),bas128   varchar(200),bas129   varchar(200),bas130   varchar(200), bas131   varchar(200), bas132   varchar(200), bas133   varchar(200),bas134   varchar(200),bas135   varchar(200),bas136   varchar(200),bas137   varchar(200),bas138   varchar(200),bas139   varchar(200),bas140   varchar(200), bas141   varchar(200), bas142   varchar(200), bas143   varchar(200),bas144   varchar(200),bas145   varchar(200),bas146   varchar(200),bas147   varchar(200),bas148   varchar(200),bas149   varchar(200),bas150   varchar(200), bas151   varchar(200) ,bas152 varchar(200) ,bas153 varchar(200) ,bas154 varchar(200),bas155 varchar(200),bas156 varchar(200),bas157 varchar(200),bas158 varchar(200),bas159 varchar(200),bas160 varchar(200),bas161 varchar(200),bas162 varchar(200),bas163 varchar(200),bas164 varchar(200),bas165 varchar(200),bas166 varchar(200),bas167 varchar(200),bas168 varchar(200),bas169   varchar(200),bas170   varchar(200),bas171   varchar(200),bas172   varchar(200),bas173   varchar(200) ,bas174 varchar(200) ,bas175 varchar(200)  ,bas176 varchar(200) ,bas177 varchar(200)  ,bas178 varchar(200) ,bas179 varchar(200) ,bas180 varchar(200) ,bas181 varchar(200) ,bas182 varchar(200)  ,bas183 varchar(200)  ,bas184 varchar(200),bas185 varchar(200),bas186 varchar(200)  ,bas187 varchar(200) ,bas188 varchar(200)  ,bas189 varchar(200)  ,bas190 varchar(200)  ,bas191 varchar(200),bas192 varchar(200) , bas193 varchar(200),bas194 varchar(200),bas195 varchar(200),bas196 varchar(200),bas197 varchar(200),bas198 varchar(200),bas199 varchar(200),bas200 varchar(200), bas201 varchar(200) ,bas202 varchar(200) ,bas203 varchar(200) ,bas204 varchar(200),bas205 varchar(200),bas206 varchar(200),bas207 varchar(200),bas208 varchar(200),bas209 varchar(200),bas210 varchar(200),bas211 varchar(200),bas212 varchar(200),bas213 varchar(200),bas214 varchar(200),bas215 varchar(200),bas216 varchar(200),bas217 varchar(200),bas218 varchar(200),bas219 varchar(200),bas220 varchar(200),bas221 varchar(200),bas222 varchar(200),bas223 varchar(200) ,bas224 varchar(200) ,bas225 varchar(200)  ,bas226 varchar(200) ,bas227 varchar(200)  ,bas228 varchar(200) ,bas229 varchar(200) ,bas230 varchar(200) ,bas231 varchar(200) ,bas232 varchar(200)  ,bas233 varchar(200)  ,bas234 varchar(200),bas235 varchar(200),bas236 varchar(200)  ,bas237 varchar(200) ,bas238 varchar(200)  ,bas239 varchar(200)  ,bas240 varchar(200)  ,bas241 varchar(200),bas242 varchar(200) , bas243 varchar(200),bas244 varchar(200),bas245 varchar(200),bas246 varchar(200),bas247 varchar(200),bas248 varchar(200),bas249 varchar(200),bas250 varchar(200), bas251 varchar(200) ,bas252 varchar(200) ,bas253 varchar(200) ,bas254 varchar(200),bas255 varchar(200),bas256 varchar(200),bas257 varchar(200),bas258 varchar(200),bas259 varchar(200),bas260 varchar(200),bas261 varchar(200),bas262 varchar(200),bas263 varchar(200),bas264 varchar(200),bas265 varchar(200),bas266 varchar(200),bas267 varchar(200),bas268 varchar(200),bas269 varchar(200),bas270 varchar(200),bas271 varchar(200),bas272 varchar(200),bas273 varchar(200) ,bas274 varchar(200) ,bas275 varchar(200)  ,bas276 varchar(200) ,bas277 varchar(200)  ,bas278 varchar(200) ,bas279 varchar(200) ,bas280 varchar(200) ,bas281 varchar(200) ,bas282 varchar(200)  ,bas283 varchar(200)  ,bas284 varchar(200),bas285 varchar(200),bas286 varchar(200)  ,bas287 varchar(200) ,bas288 varchar(200)  ,bas289 varchar(200)  ,bas290 varchar(200))"
            cmd.ExecuteNonQuery()
        Catch tt As Exception
            ' Caption code A1205 marks a failure from this method alone.
            MsgBox(tt.Message, MsgBoxStyle.Exclamation, "DorroRio - A1205")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
