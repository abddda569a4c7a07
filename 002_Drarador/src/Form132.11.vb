' Creates SQL Server tables with fixed column layouts under names chosen by the caller, and
' inserts one row of twelve strings into a named table. Every method takes the same path: it
' replaces the shared oCmd with a new command on a fresh connection built from CSUD, builds a
' second command m on that same connection, opens it, runs one statement, and closes the
' connection in Finally. Every created table starts with an identity column serial as its primary
' key, so inserts supply only the columns after it. Errors are shown in a message box with a
' caption code unique to each method and are not rethrown, so callers carry on as though the
' statement ran. A table must exist before insert_record7 writes to it.
Imports System.Data.SqlClient
Partial Public Class Form132
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Nine columns follow serial, each a nullable varchar(1200), so a row may leave any of them
    ''' empty.
    ''' </summary>
    Sub insert_table53(ByVal table_name As String)
        ' Finally closes whatever connection oCmd holds at that moment, so oCmd has to keep
        ' pointing at the connection opened here until the method ends.
        oCmd = New SqlCommand
        ' CSUD is handed to SqlConnection as its connection string, and each call builds its own
        ' connection, so no open connection is carried from one method to the next.
        oCmd.Connection() = New SqlConnection(CSUD)
        ' m borrows oCmd's connection, so opening and closing oCmd.Connection also governs m; m's
        ' text stays empty until it is set after Open.
        Dim m As New SqlCommand("", oCmd.Connection)
        Try
            ' If Open throws, for example because the server cannot be reached, Catch shows the
            ' message and Finally still calls Close, which raises no error on a connection that
            ' never opened.
            oCmd.Connection.Open()
            ' A table name cannot be sent as a SQL parameter, so it is joined into the text and
            ' must be a valid identifier, such as Items2 or [my table]. Identity (1,1) numbers
            ' rows 1, 2, 3 and so on in insert order.
            m.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
                    "cname varchar (1200),csymbol varchar (1200) ,cnumber varchar (1200), unite varchar (1200) , unitet varchar (1200),cchek varchar (1200) , box varchar (1200),curr1 varchar (1200),curr2 varchar (1200))"
            ' If a table with this name already exists, SQL Server rejects the statement and Catch
            ' reports it, leaving the existing table and its rows unchanged.
            m.ExecuteNonQuery()
        Catch exp As Exception
            ' The exception stops here and the method returns normally; the caption code A1221
            ' tells the user which create step failed.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1221")
        Finally
            ' Because Close sits in Finally, it runs after both success and failure.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fourteen columns follow serial. debt and credit are decimal(12), meaning twelve digits with
    ''' scale 0, so an amount like 150.75 loses its fraction when stored. date is varchar(20), so
    ''' dates sort as text and '9/01' comes after '10/02'.
    ''' </summary>
    Sub insert_table63(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection() = New SqlConnection(CSUD)
        Dim m As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            m.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
                    "cname varchar (50),bnumber varchar (50) ,bondn varchar (50), note varchar (50) , account varchar (100) , scuer varchar (50) ,date varchar (20) , employee varchar (50) ,debt decimal (12) , credit decimal (12) , curr varchar (50) , tad varchar (50), noted varchar (100) , currt varchar (50) )"
            m.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1222")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' material plus fmat1 through fmat30 makes 31 nullable text columns, each up to 350
    ''' characters.
    ''' </summary>
    Sub insert_table55(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection() = New SqlConnection(CSUD)
        Dim m As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Every & _ piece ends with a comma except the last, which closes the column list with
            ' a bracket; adding a column means keeping that comma pattern.
            m.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
                    "material varchar (350),fmat1 varchar (350),fmat2 varchar (350),fmat3 varchar (350),fmat4 varchar (350),fmat5 varchar (350)," & _
                   "fmat6 varchar (350),fmat7 varchar (350),fmat8 varchar (350),fmat9 varchar (350),fmat10 varchar (350),fmat11 varchar (350)," & _
                    "fmat12 varchar (350),fmat13 varchar (350),fmat14 varchar (350),fmat15 varchar (350),fmat16 varchar (350),fmat17 varchar (350)," & _
                   "fmat18 varchar (350),fmat19 varchar (350),fmat20 varchar (350),fmat21 varchar (350),fmat22 varchar (350),fmat23 varchar (350)," & _
                   "fmat24 varchar (350),fmat25 varchar (350),fmat26 varchar (350),fmat27 varchar (350),fmat28 varchar (350),fmat29 varchar (350),fmat30 varchar (350))"
            m.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1223")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Five text columns follow serial; here debt and credit are varchar(20), unlike the decimal
    ''' columns of insert_table63, so summing them in SQL needs a cast.
    ''' </summary>
    Sub insert_table56(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection() = New SqlConnection(CSUD)
        Dim m As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            m.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
                    "debt varchar (20),credit varchar (20),acount varchar (100),declaration varchar (300),bkind varchar (10))"
            m.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1224")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Five varchar columns follow serial, so the two balance and two rounding values are stored as
    ''' text and compared as strings.
    ''' </summary>
    Sub insert_table57(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection() = New SqlConnection(CSUD)
        Dim m As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            m.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
                    "acount varchar (100),bal1 varchar (20),round varchar (20),bal2 varchar (20),round_a varchar (20))"
            m.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1225")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Twelve columns follow serial, the count insert_record7 supplies, so its t1 to t12 line up in
    ''' order with snumber through stor_out. t6 lands in flength and t7 in schek, both int, so
    ''' non-numeric text there makes that insert fail.
    ''' </summary>
    Sub insert_table58(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection() = New SqlConnection(CSUD)
        Dim m As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            m.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
                    "snumber varchar (50),sname varchar (100),sprim varchar (150),scom varchar (150),sfraction varchar (50),flength int," & _
                    "schek int,cost_cen varchar (150),cost_cen3 varchar (50),cost_cen4 varchar (50), stor_in varchar (50),stor_out varchar (50))"
            m.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1226")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Eleven columns follow serial. dedate holds at most ten characters, which fits a yyyy-MM-dd
    ''' text exactly; longer text is rejected. brank is int, while carde is varchar(MAX).
    ''' </summary>
    Sub insert_table59(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection() = New SqlConnection(CSUD)
        Dim m As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            m.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
                    "rname varchar (150),rd varchar (50), rnumber varchar (50),declaration varchar (300),rsum varchar (50)," & _
                    "ramo varchar (50),dedate varchar (10),rmade varchar (50),carde varchar(MAX),bname varchar (50),brank int)"
            m.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1227")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates 78 varchar(MAX) columns, bill901 to bill978. Nineteen are not null (901 to 903, 923
    ''' to 933 and 936 to 940), so every insert must give those a value, while the other 59 may be
    ''' left out.
    ''' </summary>
    Sub insert_table227(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection() = New SqlConnection(CSUD)
        Dim m As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            m.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
                    " bill901 varchar(MAX) not null,bill902 varchar(MAX) not null,bill903 varchar(MAX) not null," & _
                        "bill904 varchar(MAX),bill905 varchar(MAX),bill906 varchar(MAX),bill907 varchar(MAX),bill908 varchar(MAX),bill909 varchar(MAX),bill910 varchar(MAX)," & _
                    "bill911 varchar(MAX),bill912 varchar(MAX),bill913 varchar(MAX),bill914 varchar(MAX),bill915 varchar(MAX),bill916 varchar(MAX),bill917 varchar(MAX),bill918 varchar(MAX),bill919 varchar(MAX),bill920 varchar(MAX)," & _
                    "bill921 varchar(MAX),bill922 varchar(MAX),bill923 varchar(MAX) not null,bill924 varchar(MAX) not null,bill925 varchar(MAX) not null ,bill926 varchar(MAX) not null,bill927 varchar(MAX) not null ,bill928 varchar(MAX) not null,bill929 varchar(MAX) not null," & _
                    "bill930 varchar(MAX) not null,bill931 varchar(MAX) not null,bill932 varchar(MAX) not null ,bill933 varchar(MAX) not null ,bill934 varchar(MAX),bill935 varchar(MAX),bill936 varchar(MAX) not null ,bill937 varchar(MAX) not null,bill938 varchar(MAX) not null ,bill939 varchar(MAX) not null ,bill940 varchar(MAX) not null ," & _
                     "bill941 varchar(MAX),bill942 varchar(MAX) , bill943 varchar(MAX),bill944 varchar(MAX),bill945 varchar(MAX),bill946 varchar(MAX),bill947 varchar(MAX),bill948 varchar(MAX)," & _
                     "bill949 varchar(MAX),bill950 varchar(MAX),bill951 varchar(MAX),bill952 varchar(MAX),bill953 varchar(MAX),bill954 varchar(MAX),bill955 varchar(MAX),bill956 varchar(MAX),bill957 varchar(MAX),bill958 varchar(MAX),bill959 varchar(MAX),bill960 varchar(MAX),bill961 varchar(MAX),bill962 varchar(MAX),bill963 varchar(MAX),bill964 varchar(MAX)," & _
                     "bill965 varchar(MAX),bill966 varchar(MAX),bill967 varchar(MAX),bill968 varchar(MAX),bill969 varchar(MAX),bill970 varchar(MAX),bill971 varchar(MAX),bill972 varchar(MAX),bill973 varchar(MAX),bill974 varchar(MAX),bill975 varchar(MAX)," & _
                     "bill976 varchar(MAX),bill977 varchar(MAX),bill978 varchar(MAX))"
            m.ExecuteNonQuery()
        Catch exp As Exception
            ' A1973 marks a failure in this method.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1973")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates 59 nullable varchar(MAX) columns, starting with six amo/ppu/sum groups numbered 1 to
    ''' 6. Since every field is text, numbers compare as strings in SQL, so '9' sorts after '10'
    ''' unless cast.
    ''' </summary>
    Sub insert_table223(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection() = New SqlConnection(CSUD)
        Dim m As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            m.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
                    "bnumber varchar(MAX)  ,acount varchar(MAX)  ,material varchar(MAX)  ,amo1 varchar(MAX),ppu1 varchar(MAX),sum1 varchar(MAX)," & _
                    "amo2 varchar(MAX),ppu2 varchar(MAX),sum2 varchar(MAX),amo3 varchar(MAX),ppu3 varchar(MAX),sum3 varchar(MAX),amo4 varchar(MAX)," & _
                    "ppu4 varchar(MAX),sum4 varchar(MAX),amo5 varchar(MAX),ppu5 varchar(MAX),sum5 varchar(MAX),amo6 varchar(MAX),ppu6 varchar(MAX),sum6 varchar(MAX),kind varchar(MAX),a_out varchar(MAX)  ,a_in varchar(MAX)  ,ppu varchar(MAX)   ,s_house varchar(MAX)  ,discount varchar(MAX)   ," & _
                    "c_amount varchar(MAX)  ,bdate varchar(MAX)  ,payway varchar(MAX)  ,bkind varchar(MAX)  ,price varchar(MAX)   ,mmed  varchar(MAX)   ,declaration varchar(MAX),scubnum varchar(MAX),fdiscount varchar(MAX)   ,diskind varchar(MAX)  ," & _
                    "msum varchar(MAX)   ,profit varchar(MAX)   ,transport varchar(MAX)   ,place varchar(MAX),amo varchar(MAX) ,unite varchar(MAX),bname varchar(MAX),brank varchar(MAX),perprof varchar(MAX),gprof varchar(MAX),lpay varchar(MAX),lsel varchar(MAX),aco_bal varchar(MAX),opp_aco varchar(MAX),carde varchar(MAX),agent varchar(MAX),m_center varchar(MAX),m_discount varchar(MAX),m_tran varchar(MAX),v_end varchar(MAX),orderz varchar(MAX),air varchar(MAX))"
            m.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1194")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates 32 varchar(MAX) columns. Thirteen are not null: bnumber, acount, material, a_out,
    ''' a_in, ppu, c_amount, dedate, bkind, price, mmed, msum and profit. Many names match
    ''' insert_table223, but here they are required, and dedate stands where that layout has bdate.
    ''' </summary>
    Sub insert_table54(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection() = New SqlConnection(CSUD)
        Dim m As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            m.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
"debt varchar(MAX),credit varchar(MAX),bnumber varchar(MAX) not null,acount varchar(MAX) not null,material varchar(MAX) not null,a_out varchar(MAX) not null,a_in varchar(MAX) not null,ppu varchar(MAX) not null ,c_amount varchar(MAX) not null,dedate varchar(MAX) not null,bkind varchar(MAX) not null,price varchar(MAX) not null ,mmed  varchar(MAX) not null ,declaration varchar(MAX),scubnum varchar(MAX),msum varchar(MAX) not null ,discount varchar(MAX),profit varchar(MAX) not null ,amo varchar(MAX) ,unite varchar(MAX),bname varchar(MAX),brank varchar(MAX),perprof varchar(MAX),gprof varchar(MAX),lpay varchar(MAX),lsel varchar(MAX),aco_bal varchar(MAX),carde varchar(MAX),orderz varchar(MAX), amo1 varchar(MAX),amla varchar(MAX) , price1 varchar(MAX))"
            m.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1195")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' dug1 through dug30 are all not null, so every insert must fill all thirty; an empty string
    ''' still passes, because not null only forbids NULL.
    ''' </summary>
    Sub insert_table2215(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection() = New SqlConnection(CSUD)
        Dim m As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            m.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
"dug1 varchar (350) not null,dug2 varchar (350) not null,dug3 varchar (350) not null,dug4  varchar (350) not null,dug5 varchar (350) not null ,dug6 varchar (350) not null," & _
"dug7 varchar (350) not null,dug8 varchar (350) not null,dug9 varchar (350) not null,dug10 varchar (350) not null,dug11 varchar (350) not null,dug12 varchar (350) not null," & _
"dug13 varchar (350) not null,dug14  varchar (350) not null,dug15 varchar (350) not null ,dug16 varchar (350) not null,dug17 varchar (350) not null,dug18 varchar (350) not null," & _
"dug19 varchar (350) not null,dug20 varchar (350) not null,dug21 varchar (350) not null,dug22 varchar (350) not null,dug23 varchar (350) not null,dug24 varchar (350) not null," & _
"dug25 varchar (350) not null ,dug26 varchar (350) not null,dug27 varchar (350) not null,dug28 varchar (350) not null,dug29 varchar (350) not null,dug30 varchar (350) not null)"
            m.ExecuteNonQuery()
        Catch exp As Exception
            ' A1135 marks a failure in this method.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1135")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row without a column list. SQL Server skips the identity column serial and fills
    ''' the remaining columns in creation order from t1 to t12, so the target table must have
    ''' exactly twelve such columns. Any other count raises an error that appears under A1197.
    ''' </summary>
    Sub insert_record7(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String)
        oCmd = New SqlCommand
        oCmd.Connection() = New SqlConnection(CSUD)
        Dim m As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The placeholders @t1 to @t12 get their values below; only the table name is joined
            ' into the text.
            m.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12)"
            ' The order of this array decides which column each value reaches: vals(0) goes to the
            ' first column after serial.
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12}
            For i As Integer = 0 To vals.Length - 1
                ' For i = 0 to 11, "@t" & (i + 1) gives @t1 through @t12, matching the text.
                ' If(vals(i), "") turns Nothing into an empty string, because SqlClient treats a
                ' parameter whose value is Nothing as not supplied. As a result, such columns hold
                ' '' rather than NULL.
                m.Parameters.AddWithValue("@t" & (i + 1).ToString(), If(vals(i), ""))
            Next
            ' The server assigns serial for the new row; this method does not read it back.
            m.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1197")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Twenty-six columns follow serial. bnumber and orderz are int here but varchar(MAX) in
    ''' insert_table223, so values copied from there must be numeric text. pro1 to pro10 are text.
    ''' </summary>
    Sub insert_table3(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection() = New SqlConnection(CSUD)
        Dim m As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            m.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
                    "bnumber int,acount varchar(MAX),bkind varchar(MAX),dedate varchar(MAX),declaration varchar(MAX),payway varchar(MAX),scubnum varchar(MAX),price varchar(MAX),discount varchar(MAX),transport varchar(MAX),pronet varchar(MAX),ppercent varchar(MAX)," & _
                    "pro varchar(MAX),carde varchar(MAX),agent varchar(MAX), orderz  int, pro1 varchar(MAX), pro2 varchar(MAX), pro3 varchar(MAX), pro4 varchar(MAX), pro5 varchar(MAX), pro6 varchar(MAX), pro7 varchar(MAX), pro8 varchar(MAX), pro9 varchar(MAX), pro10 varchar(MAX))"
            m.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1198")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Twenty-four text fields come first, then trea1 through trea30, giving 54 columns; trea10
    ''' alone is int, so it rejects non-numeric text.
    ''' </summary>
    Sub insert_table5(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection() = New SqlConnection(CSUD)
        Dim m As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            m.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key," & _
                    "anumber varchar(MAX), aname varchar(MAX), aprim varchar(MAX),aend varchar(MAX), acom varchar(MAX), fraction varchar(MAX), flength varchar(MAX), tdate varchar(MAX), cchek varchar(MAX), firm varchar(MAX), head varchar(MAX), emp1 varchar(MAX), emp2 varchar(MAX), phon1 varchar(MAX), phon2 varchar(MAX), phon3 varchar(MAX), phon4 varchar(MAX), fax1 varchar(MAX), fax2 varchar(MAX), mob1 varchar(MAX), mob2 varchar(MAX), mob3 varchar(MAX), depo varchar(MAX), credeb varchar(MAX)," & _
                    "trea1 varchar(MAX),trea2 varchar(MAX),trea3 varchar(MAX),trea4 varchar(MAX),trea5 varchar(MAX),trea6 varchar(MAX),trea7 varchar(MAX),trea8 varchar(MAX),trea9 varchar(MAX),trea10 int,trea11 varchar(MAX),trea12 varchar(MAX),trea13 varchar(MAX)," & _
                    "trea14 varchar(MAX),trea15 varchar(MAX),trea16 varchar(MAX),trea17 varchar(MAX),trea18 varchar(MAX),trea19 varchar(MAX),trea20 varchar(MAX),trea21 varchar(MAX),trea22 varchar(MAX),trea23 varchar(MAX),trea24 varchar(MAX),trea25 varchar(MAX)," & _
                    "trea26 varchar(MAX),trea27 varchar(MAX),trea28 varchar(MAX),trea29 varchar(MAX),trea30 varchar(MAX))"
            m.ExecuteNonQuery()
        Catch exp As Exception
            ' A1200 marks a failure in this method.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1200")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
