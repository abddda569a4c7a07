' Creates SQL Server tables on demand. Each Sub takes a table name and builds a CREATE TABLE
' statement whose column list is fixed in the code. It runs that statement on a fresh connection
' built from the CSUD connection string. Every Sub follows the same steps: replace the shared oCmd
' with a new command carrying a new connection, bind a second command cmd to that connection, open
' it, execute, and close it in Finally. Every table starts with an int identity column serial,
' seeded at 1, stepping by 1 and serving as primary key, so inserts leave it out. Errors are not
' rethrown; the exception text appears in a message box whose caption code names the failing Sub,
' and the caller carries on whether or not the table was created.
Imports Drarador.Module1
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the wide per-user table. After serial come named groups that mostly repeat the
    ''' suffixes s, a, u, d and p on one stem (uacounts, uacounta, uacountu, uacountd, uacountp),
    ''' then pairs ending in s and p, then the numbered block uc1 to uc300, which alone adds 300
    ''' columns. Every column is varchar(110) and nullable. A row can be inserted with only a few
    ''' columns set, and each value, numeric or not, is stored as text of at most 110 characters.
    ''' </summary>
    Sub insert_table34(ByVal table_name As String)
        ' Replacing the shared oCmd means that after any of these Subs returns, oCmd refers to
        ' this new command and its connection, which is closed by then. Any other code that reads
        ' oCmd sees that state.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            ' Opening inside Try means a bad CSUD string or an unreachable server ends up in the
            ' message box below instead of escaping to the caller.
            oCmd.Connection.Open()
            '   user_table  
            cmd.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key,  uname varchar(110), upass varchar(110), udate varchar(110), upchang varchar(110), ugs  varchar(110),uacounts  varchar(110), uacounta varchar(110), uacountu  varchar(110), uacountd varchar(110), uacountp varchar(110) ,umats varchar(110), umata varchar(110), umatu  varchar(110), umatd varchar(110), umatp varchar(110)," &
                              "uaddrs  varchar(110), uaddra varchar(110), uaddru varchar(110), uaddrd varchar(110), uaddrp varchar(110), uemps  varchar(110), uempa  varchar(110), uempu  varchar(110), uempd varchar(110), uempp  varchar(110), usells  varchar(110), usella varchar(110), usellu varchar(110), uselld  varchar(110), usellp  varchar(110), ubuys  varchar(110), ubuya  varchar(110), ubuyu  varchar(110), ubuyd  varchar(110), ubuyp varchar(110), uresells varchar(110), uresella varchar(110)," &
                              " uresellu  varchar(110), ureselld  varchar(110), uresellp varchar(110) , urebuys  varchar(110), urebuya  varchar(110), urebuyu varchar(110), urebuyd varchar(110), urebuyp  varchar(110), ufirsts  varchar(110), ufirsta varchar(110), ufirstu  varchar(110), ufirstd varchar(110), ufirstp  varchar(110), ubonds  varchar(110), ubonda  varchar(110), ubondu  varchar(110), ubondd  varchar(110), ubondp varchar(110), ugets  varchar(110), ugeta  varchar(110), ugetu  varchar(110), ugetd  varchar(110), ugetp  varchar(110) ,upays  varchar(110), upaya  varchar(110), upayu  varchar(110), upayd  varchar(110), upayp  varchar(110), ubals varchar(110), ubala  varchar(110), ubalu  varchar(110), ubald  varchar(110), ubalp  varchar(110)," &
                              " udailys  varchar(110), udailya  varchar(110), udailyu  varchar(110), udailyd  varchar(110), udailyp  varchar(110), ufbonds varchar(110), ufbonda  varchar(110), ufbondu  varchar(110), ufbondd  varchar(110), ufbondp varchar(110)," &
                              "ubshows  varchar(110), ubshowp  varchar(110), uashows  varchar(110), uashowp  varchar(110), uscals  varchar(110), uscalp  varchar(110), uages varchar(110), uagep  varchar(110), utbs  varchar(110), utbp varchar(110), ummovs  varchar(110), ummovp  varchar(110), umpros  varchar(110), umprop varchar(110), uballs  varchar(110), uballp  varchar(110), uovers  varchar(110), uoverp  varchar(110), uminvs  varchar(110), uminvp  varchar(110)," &
                              "umstills  varchar(110), umstillp  varchar(110), umshorts  varchar(110), umshortp  varchar(110), ummprofs varchar(110), ummprofp varchar(110), umatmovs  varchar(110), umatmovp varchar(110), ucdraws  varchar(110), ucdrawp  varchar(110), umovers  varchar(110), umoverp  varchar(110), ummmovs  varchar(110), ummmovp  varchar(110), ubalances  varchar(110), ubalancep varchar(110), uprofs varchar(110), uprofp  varchar(110), ubays  varchar(110), ubayp  varchar(110) ," &
                              " urank  varchar(110), udbooks  varchar(110), udbookp  varchar(110), ubprofs  varchar(110), ubprofp  varchar(110), umprofs  varchar(110), umprofp  varchar(110), utrads  varchar(110), utradp  varchar(110), uplists  varchar(110), uplistp  varchar(110), ucds  varchar(110), ucda  varchar(110), ucdu  varchar(110), ucdd  varchar(110), ucdp  varchar(110), ucbs  varchar(110), ucba  varchar(110), ucbu  varchar(110), ucbd  varchar(110), ucbp  varchar(110), ucss  varchar(110), ucsa  varchar(110), ucsu  varchar(110), ucsd  varchar(110), ucsp  varchar(110), ucbos  varchar(110), ucbop  varchar(110), ucprs  varchar(110), ucprp  varchar(110), ucpr1s  varchar(110), ucpr1p  varchar(110), " &
                    "uc1  varchar(110), uc2  varchar(110), uc3  varchar(110), uc4  varchar(110), uc5  varchar(110), uc6  varchar(110), uc7  varchar(110), uc8  varchar(110), uc9  varchar(110), uc10  varchar(110), uc11  varchar(110), uc12  varchar(110), uc13  varchar(110), uc14  varchar(110), uc15  varchar(110), uc16  varchar(110), uc17  varchar(110), uc18  varchar(110), uc19  varchar(110), uc20  varchar(110), uc21  varchar(110), uc22  varchar(110), uc23  varchar(110), uc24  varchar(110), uc25  varchar(110), uc26  varchar(110), uc27  varchar(110), uc28  varchar(110), uc29  varchar(110), uc30  varchar(110), uc31  varchar(110), uc32  varchar(110), uc33  varchar(110), uc34  varchar(110), uc35  varchar(110), uc36  varchar(110), uc37  varchar(110), uc38  varchar(110), uc39  varchar(110), uc40  varchar(110), uc41  varchar(110), uc42  varchar(110), uc43  varchar(110), uc44  varchar(110), uc45  varchar(110), uc46  varchar(110), uc47  varchar(110), uc48  varchar(110), uc49  varchar(110), uc50  varchar(110), uc51  varchar(110), uc52  varchar(110), uc53  varchar(110), uc54  varchar(110), uc55  varchar(110), uc56  varchar(110), uc57  varchar(110), uc58  varchar(110), uc59  varchar(110), uc60  varchar(110), uc61  varchar(110), uc62  varchar(110), uc63  varchar(110), uc64  varchar(110), uc65  varchar(110), uc66  varchar(110), uc67  varchar(110), uc68  varchar(110), uc69  varchar(110), uc70  varchar(110), uc71  varchar(110), uc72  varchar(110), uc73  varchar(110), uc74  varchar(110), uc75  varchar(110), uc76  varchar(110), uc77  varchar(110), uc78  varchar(110), uc79  varchar(110), uc80  varchar(110), uc81  varchar(110), uc82  varchar(110), uc83  varchar(110), uc84  varchar(110), uc85  varchar(110), uc86  varchar(110), uc87  varchar(110), uc88  varchar(110), uc89  varchar(110), uc90  varchar(110), uc91  varchar(110), uc92  varchar(110), uc93  varchar(110), uc94  varchar(110), uc95  varchar(110), uc96  varchar(110), uc97  varchar(110), uc98  varchar(110), uc99  varchar(110), uc100  varchar(110), uc101  varchar(110), uc102  varchar(110), uc103  varchar(110), uc104  varchar(110), uc105  varchar(110), uc106  varchar(110), uc107  varchar(110), uc108  varchar(110), uc109  varchar(110), uc110  varchar(110), uc111  varchar(110), uc112  varchar(110), uc113  varchar(110), uc114  varchar(110), uc115  varchar(110), uc116  varchar(110), uc117  varchar(110), uc118  varchar(110), uc119  varchar(110), uc120  varchar(110), uc121  varchar(110), uc122  varchar(110), uc123  varchar(110), uc124  varchar(110), uc125  varchar(110), uc126  varchar(110), uc127  varchar(110), uc128  varchar(110), uc129  varchar(110), uc130  varchar(110), uc131  varchar(110), uc132  varchar(110), uc133  varchar(110), uc134  varchar(110), uc135  varchar(110), uc136  varchar(110), uc137  varchar(110), uc138  varchar(110), uc139  varchar(110), uc140  varchar(110), uc141  varchar(110), uc142  varchar(110), uc143  varchar(110), uc144  varchar(110), uc145  varchar(110), uc146  varchar(110), uc147  varchar(110), uc148  varchar(110), uc149  varchar(110), uc150  varchar(110), uc151  varchar(110), uc152  varchar(110), uc153  varchar(110), uc154  varchar(110), uc155  varchar(110), uc156  varchar(110), uc157  varchar(110), uc158  varchar(110), uc159  varchar(110), uc160  varchar(110) , uc161  varchar(110), uc162  varchar(110), uc163  varchar(110), uc164  varchar(110), uc165  varchar(110), uc166  varchar(110), uc167  varchar(110), uc168  varchar(110), uc169  varchar(110), uc170  varchar(110), uc171  varchar(110), uc172  varchar(110), uc173  varchar(110), uc174  varchar(110), uc175  varchar(110), uc176  varchar(110), uc177  varchar(110), uc178  varchar(110), uc179  varchar(110), uc180  varchar(110), uc181  varchar(110), uc182  varchar(110), uc183  varchar(110), uc184  varchar(110), uc185  varchar(110), uc186  varchar(110), uc187  varchar(110), uc188  varchar(110), uc189  varchar(110), uc190  varchar(110), uc191  varchar(110), uc192  varchar(110), uc193  varchar(110), uc194  varchar(110), uc195  varchar(110), uc196  varchar(110), uc197  varchar(110), uc198  varchar(110), uc199  varchar(110), uc200  varchar(110)  , uc201  varchar(110), uc202  varchar(110), uc203  varchar(110), uc204  varchar(110), uc205  varchar(110), uc206  varchar(110), uc207  varchar(110), uc208  varchar(110), uc209  varchar(110), uc210  varchar(110), uc211  varchar(110), uc212  varchar(110), uc213  varchar(110), uc214  varchar(110), uc215  varchar(110), uc216  varchar(110), uc217  varchar(110), uc218  varchar(110), uc219  varchar(110), uc220  varchar(110), uc221  varchar(110), uc222  varchar(110), uc223  varchar(110), uc224  varchar(110), uc225  varchar(110), uc226  varchar(110), uc227  varchar(110), uc228  varchar(110), uc229  varchar(110), uc230  varchar(110), uc231  varchar(110), uc232  varchar(110), uc233  varchar(110), uc234  varchar(110), uc235  varchar(110), uc236  varchar(110), uc237  varchar(110), uc238  varchar(110), uc239  varchar(110), uc240  varchar(110), uc241  varchar(110), uc242  varchar(110), uc243  varchar(110), uc244  varchar(110), uc245  varchar(110), uc246  varchar(110), uc247  varchar(110), uc248  varchar(110), uc249  varchar(110), uc250  varchar(110), uc251  varchar(110), uc252  varchar(110), uc253  varchar(110), uc254  varchar(110), uc255  varchar(110), uc256  varchar(110), uc257  varchar(110), uc258  varchar(110), uc259  varchar(110), uc260  varchar(110), uc261  varchar(110), uc262  varchar(110), uc263  varchar(110), uc264  varchar(110), uc265  varchar(110), uc266  varchar(110), uc267  varchar(110), uc268  varchar(110), uc269  varchar(110), uc270  varchar(110), uc271  varchar(110), uc272  varchar(110), uc273  varchar(110), uc274  varchar(110), uc275  varchar(110), uc276  varchar(110), uc277  varchar(110), uc278  varchar(110), uc279  varchar(110), uc280  varchar(110), uc281  varchar(110), uc282  varchar(110), uc283  varchar(110), uc284  varchar(110), uc285  varchar(110), uc286  varchar(110), uc287  varchar(110), uc288  varchar(110), uc289  varchar(110), uc290  varchar(110), uc291  varchar(110), uc292  varchar(110), uc293  varchar(110), uc294  varchar(110), uc295  varchar(110), uc296  varchar(110), uc297  varchar(110), uc298  varchar(110), uc299  varchar(110), uc300  varchar(110))"

            ' If table_name is already taken in the database, or is not a valid identifier once
            ' spliced into the text, SQL Server rejects the statement and control jumps to the
            ' Catch. table_name goes in exactly as given, so a name containing spaces needs
            ' brackets supplied by the caller.
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The exception is consumed here, so the Sub returns normally whether or not the table
            ' now exists; a caller that needs to know must check the database itself.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1214")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table of 25 data columns after serial: material, amo, unite, place, pricing,
    ''' sumprice, then place1 through place19. Widths differ: amo allows 10 characters, pricing and
    ''' sumprice 20, material 100 and the rest 50. Numbers are stored as text, so, for example, a
    ''' quantity longer than 10 characters makes the insert fail with a truncation error.
    ''' </summary>
    Sub insert_table36(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()

            ' This column order is the physical order, so code reading rows by position finds
            ' serial at 0, material at 1, sumprice at 6, place1 at 7 and place19 at 25.
            cmd.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, " &
                 " material varchar (100), amo  varchar (10),unite  varchar (50), place varchar (50), pricing varchar (20),sumprice varchar (20), place1 varchar (50), place2 varchar (50), place3 varchar (50), place4 varchar (50), place5 varchar (50), place6 varchar (50), place7 varchar (50), place8 varchar (50), place9 varchar (50), place10 varchar (50), place11 varchar (50), place12 varchar (50), place13 varchar (50), place14 varchar (50), place15 varchar (50), place16 varchar (50), place17 varchar (50), place18 varchar (50), place19 varchar (50)) "
            ' The return value of ExecuteNonQuery is ignored; for a CREATE TABLE statement it is
            ' -1 and carries no row count.
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1215")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table whose 34 data columns are all varchar(MAX): 14 named ones, debt through
    ''' price, followed by daily1 to daily20. Because of varchar(MAX), values here are not rejected
    ''' for length below the 2 GB limit, unlike the fixed widths in the other tables.
    ''' </summary>
    Sub insert_table41(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The statement is joined with the underscore continuation and +. Each piece must keep
            ' its trailing comma, as after daily6 varchar(MAX); otherwise two column names run
            ' together and the CREATE fails.
            cmd.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key," _
             + "debt varchar(MAX),credit varchar(MAX),acount1 varchar(MAX) ,declaration varchar(MAX),dedate varchar(MAX),bkind varchar(MAX),mony varchar(MAX),bname varchar(MAX),brank varchar(MAX),carde varchar(MAX),orderz varchar(MAX),amo varchar(MAX),amla varchar(MAX),price varchar(MAX),daily1 varchar(MAX),daily2 varchar(MAX),daily3 varchar(MAX),daily4 varchar(MAX),daily5 varchar(MAX),daily6 varchar(MAX)," _
             + "daily7 varchar(MAX),daily8 varchar(MAX),daily9 varchar(MAX),daily10 varchar(MAX),daily11 varchar(MAX),daily12 varchar(MAX),daily13 varchar(MAX),daily14 varchar(MAX),daily15 varchar(MAX),daily16 varchar(MAX),daily17 varchar(MAX),daily18 varchar(MAX),daily19 varchar(MAX),daily20 varchar(MAX))"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1216")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates 12 varchar(MAX) columns after serial. bkind, declaration, dedate, price, bname,
    ''' brank and carde repeat names used by insert_table41, but the account column here is acount
    ''' without the trailing 1 used there, so queries combining the two tables must name each side's
    ''' column separately.
    ''' </summary>
    Sub insert_table42(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The whole statement fits on one line, so the column list has no continuation joints
            ' to keep in step.
            cmd.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key,bkind varchar(MAX),acount varchar(MAX),declaration varchar(MAX),s_house varchar(MAX),bnumber varchar(MAX),dedate varchar(MAX) ,price varchar(MAX),discount varchar(MAX),transport varchar(MAX),bname varchar(MAX),brank varchar(MAX),carde varchar(MAX))"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1217")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates taz01 to taz50, all varchar(1200). Nineteen of them are NOT NULL: taz01–taz03,
    ''' taz23–taz33 and taz36–taz40. The other 31 (taz04–taz22, taz34, taz35 and taz41–taz50) accept
    ''' NULL. An INSERT that leaves any of the nineteen unset fails as a whole.
    ''' </summary>
    Sub insert_table_taz(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()

            ' The & pieces only split the text. The leading comma on each continuation is the
            ' separator, as in "taz25 varchar (1200) not null " followed by ",taz26", so dropping
            ' one while editing merges two column definitions into one invalid clause.
            cmd.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, taz01 varchar (1200) not null,taz02 varchar (1200) not null,taz03 varchar (1200) not null,taz04 varchar (1200),taz05 varchar (1200),taz06 varchar (1200),taz07 varchar (1200),taz08 varchar (1200),taz09 varchar (1200),taz10 varchar (1200),taz11 varchar (1200),taz12 varchar (1200),taz13 varchar (1200),taz14 varchar (1200),taz15 varchar (1200),taz16 varchar (1200),taz17 varchar (1200),taz18 varchar (1200),taz19 varchar (1200),taz20 varchar (1200),taz21 varchar (1200),taz22 varchar (1200),taz23 varchar (1200) not null,taz24 varchar (1200) not null,taz25 varchar (1200) not null " &
            ",taz26 varchar (1200) not null,taz27 varchar (1200) not null " &
            ",taz28 varchar (1200) not null,taz29 varchar (1200) not null,taz30 varchar (1200) not null,taz31 varchar (1200) not null,taz32 varchar (1200) not null " &
            ",taz33 varchar (1200) not null ,taz34 varchar (1200),taz35 varchar (1200),taz36 varchar (1200) not null " &
            ",taz37 varchar (1200) not null,taz38 varchar (1200) not null " &
            ",taz39 varchar (1200) not null ,taz40 varchar (1200) not null " &
            ",taz41 varchar (1200),taz42 varchar (1200) , taz43 varchar (1200),taz44 varchar (1200),taz45 varchar (1200),taz46 varchar (1200),taz47 varchar (1200),taz48 varchar (1200),taz49 varchar (1200),taz50 varchar (1200))"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2151")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same 50-column layout and NOT NULL pattern as insert_table_taz, with the prefix taa
    ''' instead of taz. Data shaped for one table fits the other once the column names are mapped.
    ''' </summary>
    Sub insert_table230(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null " &
            ",taa26 varchar (1200) not null,taa27 varchar (1200) not null " &
            ",taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null " &
            ",taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null " &
            ",taa37 varchar (1200) not null,taa38 varchar (1200) not null " &
            ",taa39 varchar (1200) not null ,taa40 varchar (1200) not null " &
            ",taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            ' On success the new table is empty; the first insert gets serial 1, and each later
            ' insert gets the next identity value even if earlier rows were deleted.
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2169")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Extends the layout of insert_table230 with taa51 to taa60, all nullable, giving 60 text
    ''' columns. Rows written for the 50-column layout fit here, with the ten extra columns left
    ''' NULL.
    ''' </summary>
    Sub insert_table235(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The only change from insert_table230 is near the end: taa50 is not followed by the
            ' closing parenthesis but by ",taa51" through taa60, and only then is the list closed.
            cmd.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null " &
            ",taa26 varchar (1200) not null,taa27 varchar (1200) not null " &
            ",taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null " &
            ",taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null " &
            ",taa37 varchar (1200) not null,taa38 varchar (1200) not null " &
            ",taa39 varchar (1200) not null ,taa40 varchar (1200) not null " &
            ",taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200)" &
            ",taa51 varchar (1200),taa52 varchar (1200),taa53 varchar (1200),taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200))"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4281")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The column list is the same as insert_table230's, so the two Subs create identically shaped
    ''' tables. The only difference is the caption of the error message, which this Sub shares with
    ''' insert_table026 and insert_table02886.
    ''' </summary>
    Sub insert_table234(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null " &
            ",taa26 varchar (1200) not null,taa27 varchar (1200) not null " &
            ",taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null " &
            ",taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null " &
            ",taa37 varchar (1200) not null,taa38 varchar (1200) not null " &
            ",taa39 varchar (1200) not null ,taa40 varchar (1200) not null " &
            ",taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Because the caption A2948 also appears in the two Subs below, the message box
            ' caption cannot show which of the three failed. The exception text, such as a
            ' duplicate-name error naming the table, is then the only clue.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador05 - A2948")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a 15-column cut of the taa layout: taa01–taa03 are NOT NULL and taa04–taa15
    ''' nullable, matching the first fifteen definitions of insert_table230. Rows for this table
    ''' therefore need only those three columns filled to pass the constraints.
    ''' </summary>
    Sub insert_table026(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200))"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador05 - A2948")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates seven taa columns, where taa05 alone is int; every other data column in these Subs
    ''' is text. Inserting a value into taa05 that SQL Server cannot convert to int, such as "12a",
    ''' fails the whole insert, while "12" is converted implicitly. NULL is also accepted there, as
    ''' it is for taa04, taa06 and taa07.
    ''' </summary>
    Sub insert_table02886(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Readers that fetch columns by position find serial at 0 and taa05 at 5. That
            ' position needs an integer getter such as GetInt32 instead of GetString, which would
            ' throw on an int column.
            cmd.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 int,taa06 varchar (1200),taa07 varchar (1200))"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador05 - A2948")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
