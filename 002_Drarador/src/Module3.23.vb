' Rebuilds a table in place and creates a second table with a fixed column layout, both through a
' SqlClient connection built from the connection string CSUD. fix_table12 reads every row of a
' table into a DataSet, writes each row into a companion table named after it with "10" appended,
' drops the original and renames the copy back to the original name. insert_table341 runs one
' CREATE TABLE statement. Both work through variables shared across the module (query1,
' data_adapter1, data_set1, da1, data_row1, ii, oCmd) rather than locals. Any exception ends up in
' a message box instead of being rethrown.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Management
Imports System.Security.Cryptography
Imports DevComponents.DotNetBar.Controls
Imports System.Array
Imports Microsoft.Reporting.WinForms
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Net.Mail

Partial Module Module3

    ''' <summary>
    ''' The table name is joined straight into the SQL, so name1 must be an existing table name. The
    ''' steps must run in this order: load, prepare the copy, insert every row, drop, rename.
    ''' </summary>
    Sub fix_table12(ByVal name1 As String)
        Try
            ' The whole table is read into memory in one Fill. Only its first result table is used
            ' below.
            query1 = "select * from " & name1
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' da1 is the last row index. For 3 rows da1 is 2 and the loop runs ii = 0, 1, 2. For
            ' an empty table da1 is -1, so no rows are copied, but the drop and rename still run.
            da1 = data_set1.Tables(0).Rows.Count - 1
            ' The copy's name is name1 with "10" appended. For "bill2" that is "bill210", which
            ' the rename at the end turns back into "bill2".
            Call insert_table3(name1 & "10")
            For ii = 0 To da1
                data_row1 = data_set1.Tables(0).Rows(ii)
                ' The two branches pass the same columns in the same order, with one difference.
                ' Only "bill2" copies its own "agent" column. Every other table gets an empty
                ' string in that position.
                If name1 = "bill2" Then
                    ' The quantity, price and sum columns are passed through Val, so they reach
                    ' insert_record5 as numbers. Text, date and "billN" columns are passed as the
                    ' raw column objects.
                    Call insert_record5(name1 & "10", data_row1.Item("bnumber"), data_row1.Item("acount"), data_row1.Item("material"), Val(data_row1.Item("amo1")), Val(data_row1.Item("ppu1")), Val(data_row1.Item("sum1")), Val(data_row1.Item("amo2")), Val(data_row1.Item("ppu2")), Val(data_row1.Item("sum2")), Val(data_row1.Item("amo3")), Val(data_row1.Item("ppu3")), Val(data_row1.Item("sum3")), Val(data_row1.Item("amo4")), Val(data_row1.Item("ppu4")), Val(data_row1.Item("sum4")), Val(data_row1.Item("amo5")), Val(data_row1.Item("ppu5")), Val(data_row1.Item("sum5")), Val(data_row1.Item("amo6")), Val(data_row1.Item("ppu6")), Val(data_row1.Item("sum6")), data_row1.Item("kind"), Val(data_row1.Item("a_out")), Val(data_row1.Item("a_in")), Val(data_row1.Item("ppu")), data_row1.Item("s_house"), Val(data_row1.Item("discount")), Val(data_row1.Item("c_amount")), data_row1.Item("bdate"), data_row1.Item("payway"), data_row1.Item("bkind"), Val(data_row1.Item("price")), Val(data_row1.Item("mmed")), data_row1.Item("declaration"), data_row1.Item("scubnum"), Val(data_row1.Item("fdiscount")), data_row1.Item("diskind"), Val(data_row1.Item("msum")), Val(data_row1.Item("profit")), Val(data_row1.Item("transport")), data_row1.Item("place"), Val(data_row1.Item("amo")), data_row1.Item("unite"), data_row1.Item("bname"), data_row1.Item("brank"), data_row1.Item("perprof"), data_row1.Item("gprof"), data_row1.Item("lpay"), data_row1.Item("lsel"), data_row1.Item("aco_bal"), data_row1.Item("opp_aco"), data_row1.Item("carde"), data_row1.Item("agent"), data_row1.Item("m_center"), data_row1.Item("m_discount"), data_row1.Item("m_tran"), data_row1.Item("v_end"), data_row1.Item("orderz"), data_row1.Item("bill1"), data_row1.Item("bill2"), data_row1.Item("bill3"), data_row1.Item("bill4"), data_row1.Item("bill5"), data_row1.Item("bill6"), data_row1.Item("bill7"), data_row1.Item("bill8"), data_row1.Item("bill9"), data_row1.Item("bill10"), data_row1.Item("bill11"), data_row1.Item("bill12"), data_row1.Item("bill13"), data_row1.Item("bill14"), data_row1.Item("bill15"), data_row1.Item("bill16"), data_row1.Item("bill17"), data_row1.Item("bill18"), data_row1.Item("bill19"), data_row1.Item("bill20"))
                Else
                    ' The argument order here must stay in step with insert_record5 and with the
                    ' branch above. Changing a position in one branch and not the other would
                    ' shift values into the wrong columns.
                    Call insert_record5(name1 & "10", data_row1.Item("bnumber"), data_row1.Item("acount"), data_row1.Item("material"), Val(data_row1.Item("amo1")), Val(data_row1.Item("ppu1")), Val(data_row1.Item("sum1")), Val(data_row1.Item("amo2")), Val(data_row1.Item("ppu2")), Val(data_row1.Item("sum2")), Val(data_row1.Item("amo3")), Val(data_row1.Item("ppu3")), Val(data_row1.Item("sum3")), Val(data_row1.Item("amo4")), Val(data_row1.Item("ppu4")), Val(data_row1.Item("sum4")), Val(data_row1.Item("amo5")), Val(data_row1.Item("ppu5")), Val(data_row1.Item("sum5")), Val(data_row1.Item("amo6")), Val(data_row1.Item("ppu6")), Val(data_row1.Item("sum6")), data_row1.Item("kind"), Val(data_row1.Item("a_out")), Val(data_row1.Item("a_in")), Val(data_row1.Item("ppu")), data_row1.Item("s_house"), Val(data_row1.Item("discount")), Val(data_row1.Item("c_amount")), data_row1.Item("bdate"), data_row1.Item("payway"), data_row1.Item("bkind"), Val(data_row1.Item("price")), Val(data_row1.Item("mmed")), data_row1.Item("declaration"), data_row1.Item("scubnum"), Val(data_row1.Item("fdiscount")), data_row1.Item("diskind"), Val(data_row1.Item("msum")), Val(data_row1.Item("profit")), Val(data_row1.Item("transport")), data_row1.Item("place"), Val(data_row1.Item("amo")), data_row1.Item("unite"), data_row1.Item("bname"), data_row1.Item("brank"), data_row1.Item("perprof"), data_row1.Item("gprof"), data_row1.Item("lpay"), data_row1.Item("lsel"), data_row1.Item("aco_bal"), data_row1.Item("opp_aco"), data_row1.Item("carde"), "", data_row1.Item("m_center"), data_row1.Item("m_discount"), data_row1.Item("m_tran"), data_row1.Item("v_end"), data_row1.Item("orderz"), data_row1.Item("bill1"), data_row1.Item("bill2"), data_row1.Item("bill3"), data_row1.Item("bill4"), data_row1.Item("bill5"), data_row1.Item("bill6"), data_row1.Item("bill7"), data_row1.Item("bill8"), data_row1.Item("bill9"), data_row1.Item("bill10"), data_row1.Item("bill11"), data_row1.Item("bill12"), data_row1.Item("bill13"), data_row1.Item("bill14"), data_row1.Item("bill15"), data_row1.Item("bill16"), data_row1.Item("bill17"), data_row1.Item("bill18"), data_row1.Item("bill19"), data_row1.Item("bill20"))
                End If
            Next
            ' The original is dropped only after every row has been inserted. If an insert throws
            ' partway through, control jumps to Catch, and both the drop and the rename are
            ' skipped.
            Call delet_table(name1)
            Call rename_table(name1 & "10", name1)
        Catch ex As Exception
            ' The error text is shown with a fixed caption and nothing is rethrown. The caller
            ' cannot tell whether the rebuild finished.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1941")
        End Try
    End Sub

    ''' <summary>
    ''' Creates a table named table_name with an identity key and many nullable varchar(350)
    ''' columns. The name is concatenated into the DDL, so it must be a valid identifier.
    ''' </summary>
    Sub insert_table341(ByVal table_name As String)
        ' oCmd serves only as the holder of the connection. The statement itself runs through
        ' ocmd24, which shares that connection.
        oCmd = New SqlCommand
        ' A new connection is built from CSUD on every call and assigned to the module-level oCmd.
        oCmd.Connection = New SqlConnection(CSUD)
        Dim ocmd24 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' serial starts at 1, steps by 1 and is the primary key. No other column has a
            ' constraint or default. If a table with this name already exists, SQL Server rejects
            ' the statement and the Catch shows its message.
            ocmd24.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,  uname varchar (350), upass varchar (350), udate varchar (350), upchang varchar (350), ugs  varchar (350),uacounts  varchar (350), uacounta varchar (350), uacountu  varchar (350), uacountd varchar (350), uacountp varchar (350) ,umats varchar (350), umata varchar (350), umatu  varchar (350), umatd varchar (350), umatp varchar (350),uaddrs  varchar (350), uaddra varchar (350), uaddru varchar (350), uaddrd varchar (350), uaddrp varchar (350), uemps  varchar (350), uempa  varchar (350), uempu  varchar (350), uempd varchar (350), uempp  varchar (350), usells  varchar (350), usella varchar (350), usellu varchar (350), uselld  varchar (350), usellp  varchar (350), ubuys  varchar (350), ubuya  varchar (350), ubuyu  varchar (350), ubuyd  varchar (350), ubuyp varchar (350), uresells varchar (350), uresella varchar (350), uresellu  varchar (350), ureselld  varchar (350), uresellp varchar (350) , urebuys  varchar (350), urebuya  varchar (350), urebuyu varchar (350), urebuyd varchar (350), urebuyp  varchar (350), ufirsts  varchar (350), ufirsta varchar (350), ufirstu  varchar (350), ufirstd varchar (350), ufirstp  varchar (350), ubonds  varchar (350), ubonda  varchar (350), ubondu  varchar (350), ubondd  varchar (350), ubondp varchar (350), ugets  varchar (350), ugeta  varchar (350), ugetu  varchar (350), ugetd  varchar (350), ugetp  varchar (350) ,upays  varchar (350), upaya  varchar (350), upayu  varchar (350), upayd  varchar (350), upayp  varchar (350), ubals varchar (350), ubala  varchar (350), ubalu  varchar (350), ubald  varchar (350), ubalp  varchar (350), udailys  varchar (350), udailya  varchar (350), udailyu  varchar (350), udailyd  varchar (350), udailyp  varchar (350), ufbonds varchar (350), ufbonda  varchar (350), ufbondu  varchar (350), ufbondd  varchar (350), ufbondp varchar (350),ubshows  varchar (350), ubshowp  varchar (350), uashows  varchar (350), uashowp  varchar (350), uscals  varchar (350), uscalp  varchar (350), uages varchar (350), uagep  varchar (350), utbs  varchar (350), utbp varchar (350), ummovs  varchar (350), ummovp  varchar (350), umpros  varchar (350), umprop varchar (350), uballs  varchar (350), uballp  varchar (350), uovers  varchar (350), uoverp  varchar (350), uminvs  varchar (350), uminvp  varchar (350),umstills  varchar (350), umstillp  varchar (350), umshorts  varchar (350), umshortp  varchar (350), ummprofs varchar (350), ummprofp varchar (350), umatmovs  varchar (350), umatmovp varchar (350), ucdraws  varchar (350), ucdrawp  varchar (350), umovers  varchar (350), umoverp  varchar (350), ummmovs  varchar (350), ummmovp  varchar (350), ubalances  varchar (350), ubalancep varchar (350), uprofs varchar (350), uprofp  varchar (350), ubays  varchar (350), ubayp  varchar (350) , urank  varchar (350), udbooks  varchar (350), udbookp  varchar (350), ubprofs  varchar (350), ubprofp  varchar (350), umprofs  varchar (350), umprofp  varchar (350), utrads  varchar (350), utradp  varchar (350), uplists  varchar (350), uplistp  varchar (350), ucds  varchar (350), ucda  varchar (350), ucdu  varchar (350), ucdd  varchar (350), ucdp  varchar (350), ucbs  varchar (350), ucba  varchar (350), ucbu  varchar (350), ucbd  varchar (350), ucbp  varchar (350), ucss  varchar (350), ucsa  varchar (350), ucsu  varchar (350), ucsd  varchar (350), ucsp  varchar (350), ucbos  varchar (350), ucbop  varchar (350), ucprs  varchar (350), ucprp  varchar (350), ucpr1s  varchar (350), ucpr1p  varchar (350)) "
            ocmd24.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1964")
        Finally
            ' Finally closes the connection whether Open, the CREATE or nothing failed. This keeps
            ' each call from leaving a connection open.
            oCmd.Connection.Close()
        End Try
    End Sub

End Module
