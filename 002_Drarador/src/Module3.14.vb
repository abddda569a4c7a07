' Copies each row of a source table into a companion table named with a "10" suffix, through the
' insert_record helpers, and creates and drops tables through a shared command connection.
' insert_mat1 loads its own rows into the module-level data_set1. The other copy routines instead
' walk data_set1 from row 0 to da1, so the caller must fill data_set1 and set da1 to its last row
' index first. insert_table_care stores a fresh connection in the module-level oCmd, and
' delet_table and delet_table1 run on whatever connection oCmd holds at that moment.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Management
Imports System.Drawing.Printing

Partial Module Module3
    ''' <summary>
    ''' Reads every row of name1 into data_set1 and writes each one to name1 &amp; "10". The numeric
    ''' columns go through Val, which keeps only a leading number, so "12.5kg" becomes 12.5 and
    ''' "abc" becomes 0. Text, date and mat1 to mat20 columns are passed as stored.
    ''' </summary>
    Public Sub insert_mat1(name1 As String)
        query1 = "select * from " & name1
        data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        ' kk1 is the last row index, so an empty table gives -1 and the loop below is skipped.
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            For ii = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(ii)
                insert_record02(name1 & "10", data_row1.Item("bnumber"), data_row1.Item("acount"), data_row1.Item("material"), Val(data_row1.Item("amo1")), Val(data_row1.Item("ppu1")), Val(data_row1.Item("sum1")), Val(data_row1.Item("amo2")), Val(data_row1.Item("ppu2")), Val(data_row1.Item("sum2")), Val(data_row1.Item("amo3")), Val(data_row1.Item("ppu3")), Val(data_row1.Item("sum3")), Val(data_row1.Item("amo4")), Val(data_row1.Item("ppu4")), Val(data_row1.Item("sum4")), Val(data_row1.Item("amo5")), Val(data_row1.Item("ppu5")), Val(data_row1.Item("sum5")), Val(data_row1.Item("amo6")), Val(data_row1.Item("ppu6")), Val(data_row1.Item("sum6")), data_row1.Item("kind"), Val(data_row1.Item("a_out")), Val(data_row1.Item("a_in")), Val(data_row1.Item("ppu")), data_row1.Item("s_house"), Val(data_row1.Item("discount")), Val(data_row1.Item("c_amount")), data_row1.Item("bdate"), data_row1.Item("payway"), data_row1.Item("bkind"), Val(data_row1.Item("price")), Val(data_row1.Item("mmed")), data_row1.Item("declaration"), data_row1.Item("scubnum"), Val(data_row1.Item("fdiscount")), data_row1.Item("diskind"), Val(data_row1.Item("msum")), Val(data_row1.Item("profit")), Val(data_row1.Item("transport")), data_row1.Item("place"), Val(data_row1.Item("amo")), data_row1.Item("unite"), data_row1.Item("bname"), data_row1.Item("brank"), Val(data_row1.Item("perprof")), Val(data_row1.Item("gprof")), Val(data_row1.Item("lpay")), Val(data_row1.Item("lsel")), Val(data_row1.Item("aco_bal")), data_row1.Item("opp_aco"), data_row1.Item("carde"), data_row1.Item("v_end"), data_row1.Item("orderz"), data_row1.Item("mat1"), data_row1.Item("mat2"), data_row1.Item("mat3"), data_row1.Item("mat4"), data_row1.Item("mat5"), data_row1.Item("mat6"), data_row1.Item("mat7"), data_row1.Item("mat8"), data_row1.Item("mat9"), data_row1.Item("mat10"), data_row1.Item("mat11"), data_row1.Item("mat12"), data_row1.Item("mat13"), data_row1.Item("mat14"), data_row1.Item("mat15"), data_row1.Item("mat16"), data_row1.Item("mat17"), data_row1.Item("mat18"), data_row1.Item("mat19"), data_row1.Item("mat20"))

            Next

        End If

    End Sub
    ''' <summary>
    ''' Unlike insert_mat1, this runs no query. It relies on data_set1 and da1 already holding the
    ''' rows to copy, and with da1 = -1 nothing is written.
    ''' </summary>
    Public Sub insert_treetable2(name1 As String)
        If da1 >= 0 Then
            For ii = 0 To da1
                data_row1 = data_set1.Tables(0).Rows(ii)
                ' The two literal 0 arguments are passed for every row in place of source columns.
                insert_record444(name1 & "10", data_row1.Item("snumber"), data_row1.Item("sname"), data_row1.Item("sprim"), data_row1.Item("scom"), data_row1.Item("sfraction"), data_row1.Item("flength"), data_row1.Item("schek"), data_row1.Item("cost_cen"), 0, 0, data_row1.Item("stor_in"), data_row1.Item("stor_out"))

            Next
        End If
    End Sub
    ''' <summary>
    ''' Copies the rows already in data_set1 into name1 &amp; "10" column for column, with no Val
    ''' conversion. Each value is passed exactly as the row holds it.
    ''' </summary>
    Public Sub insert_billx(name1 As String)
        If da1 >= 0 Then
            For ii = 0 To da1
                data_row1 = data_set1.Tables(0).Rows(ii)
                insert_record441(name1 & "10", data_row1.Item("rname"), data_row1.Item("rd"), data_row1.Item("rnumber"), data_row1.Item("declaration"), data_row1.Item("rsum"), data_row1.Item("ramo"), data_row1.Item("dedate"), data_row1.Item("rmade"), data_row1.Item("carde"), data_row1.Item("bname"), data_row1.Item("brank"))

            Next
        End If
    End Sub
    ''' <summary>
    ''' Copies the rows already loaded in data_set1 into name1 &amp; "10", deciding per call whether
    ''' the orderz column is carried over. The test uses only the module-level strings b56, b34 and
    ''' b12, never the row itself. That means every row of one call takes the same branch.
    ''' </summary>
    Public Sub insert_bond2(name1 As String)
        If da1 >= 0 Then
            For ii = 0 To da1
                data_row1 = data_set1.Tables(0).Rows(ii)
                ' These are string comparisons, so they order like numbers only for two-character
                ' zero-padded values. For example, "9" sorts after "08" while "09" does not.
                If b56 <= "02" Then
                    If b34 <= "08" Then
                        ' Worked example with b56 = "02" and b34 = "08": if b12 = "25", orderz is
                        ' copied here. If b12 = "15", the next branch passes 0 instead.
                        If b34 = "08" And b12 >= "20" Then
                            insert_record442(name1 & "10", data_row1.Item("debt"), data_row1.Item("credit"), data_row1.Item("acount"), data_row1.Item("declaration"), data_row1.Item("dedate"), data_row1.Item("bnumber"), data_row1.Item("bkind"), data_row1.Item("bnote"), data_row1.Item("gacount"), data_row1.Item("bal1"), data_row1.Item("bal2"), data_row1.Item("bname"), data_row1.Item("brank"), data_row1.Item("carde"), data_row1.Item("orderz"))
                        Else
                            ' Identical to the other calls except that orderz is replaced by 0.
                            ' This happens when b56 <= "02" and b34 <= "08", unless b34 = "08"
                            ' with b12 >= "20".
                            insert_record442(name1 & "10", data_row1.Item("debt"), data_row1.Item("credit"), data_row1.Item("acount"), data_row1.Item("declaration"), data_row1.Item("dedate"), data_row1.Item("bnumber"), data_row1.Item("bkind"), data_row1.Item("bnote"), data_row1.Item("gacount"), data_row1.Item("bal1"), data_row1.Item("bal2"), data_row1.Item("bname"), data_row1.Item("brank"), data_row1.Item("carde"), 0)
                        End If
                    Else
                        insert_record442(name1 & "10", data_row1.Item("debt"), data_row1.Item("credit"), data_row1.Item("acount"), data_row1.Item("declaration"), data_row1.Item("dedate"), data_row1.Item("bnumber"), data_row1.Item("bkind"), data_row1.Item("bnote"), data_row1.Item("gacount"), data_row1.Item("bal1"), data_row1.Item("bal2"), data_row1.Item("bname"), data_row1.Item("brank"), data_row1.Item("carde"), data_row1.Item("orderz"))
                    End If
                Else
                    insert_record442(name1 & "10", data_row1.Item("debt"), data_row1.Item("credit"), data_row1.Item("acount"), data_row1.Item("declaration"), data_row1.Item("dedate"), data_row1.Item("bnumber"), data_row1.Item("bkind"), data_row1.Item("bnote"), data_row1.Item("gacount"), data_row1.Item("bal1"), data_row1.Item("bal2"), data_row1.Item("bname"), data_row1.Item("brank"), data_row1.Item("carde"), data_row1.Item("orderz"))
                End If

            Next
        End If
    End Sub
    ''' <summary>
    ''' Copies the journal rows already in data_set1 into name1 &amp; "10". The source column
    ''' acount1 is passed where the other routines pass acount. The four trailing arguments are
    ''' fixed at 0.
    ''' </summary>
    Public Sub insert_daily(name1 As String)
        If da1 >= 0 Then
            For ii = 0 To da1
                data_row1 = data_set1.Tables(0).Rows(ii)
                insert_record445(name1 & "10", data_row1.Item("debt"), data_row1.Item("credit"), data_row1.Item("acount1"), data_row1.Item("declaration"), data_row1.Item("dedate"), data_row1.Item("bkind"), data_row1.Item("mony"), data_row1.Item("bname"), data_row1.Item("brank"), data_row1.Item("carde"), 0, 0, 0, 0)

            Next
        End If
    End Sub
    ''' <summary>
    ''' Copies the loaded rows through insert_record13, and the last argument is always 0.
    ''' </summary>
    Public Sub insert_profit(name1 As String)
        If da1 >= 0 Then
            For ii = 0 To da1
                data_row1 = data_set1.Tables(0).Rows(ii)
                insert_record13(name1 & "10", data_row1.Item("bnumber"), data_row1.Item("acount"), data_row1.Item("bkind"), data_row1.Item("dedate"), data_row1.Item("declaration"), data_row1.Item("payway"), data_row1.Item("scubnum"), data_row1.Item("price"), data_row1.Item("discount"), data_row1.Item("transport"), data_row1.Item("pronet"), data_row1.Item("ppercent"), data_row1.Item("pro"), data_row1.Item("carde"), data_row1.Item("agent"), 0)

            Next
        End If
    End Sub
    ''' <summary>
    ''' Creates table_name with an identity primary key named serial and one hundred text columns,
    ''' taa01 to taa100, each varchar(1200). The connection is kept in oCmd, which the drop routines
    ''' below reuse.
    ''' </summary>
    Public Sub insert_table_care(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New System.Data.SqlClient.SqlConnection(CSUD)
        Dim cmd2 As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' table_name is concatenated straight into the statement, so it must already be a
            ' valid SQL Server identifier.
            cmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200))"
            cmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' Any failure, such as the table already existing, is only shown to the user with
            ' style 48, the exclamation icon, and the routine still returns normally.
            MsgBox(ex.Message, 48, "DorroRio - A2944")
        Finally
            ' Closes the connection even after an error, leaving oCmd holding a closed connection
            ' for later calls.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the loaded rows into name1 &amp; "10" with cname, csymbol and cnumber, followed by
    ''' two fixed zeros.
    ''' </summary>
    Public Sub insert_currency(name1 As String)
        If da1 >= 0 Then
            For ii = 0 To da1
                data_row1 = data_set1.Tables(0).Rows(ii)
                insert_record201(name1 & "10", data_row1.Item("cname"), data_row1.Item("csymbol"), data_row1.Item("cnumber"), 0, 0)

            Next

        End If
    End Sub
    ''' <summary>
    ''' Same as insert_currency, but also carries unite and unitet and ends with 0 and an empty
    ''' string.
    ''' </summary>
    Public Sub insert_currency1(name1 As String)
        If da1 >= 0 Then
            For ii = 0 To da1
                data_row1 = data_set1.Tables(0).Rows(ii)
                insert_record202(name1 & "10", data_row1.Item("cname"), data_row1.Item("csymbol"), data_row1.Item("cnumber"), data_row1.Item("unite"), data_row1.Item("unitet"), 0, "")

            Next

        End If
    End Sub
    ''' <summary>
    ''' Drops table_name on the connection held in oCmd, which must already have been created, for
    ''' example by insert_table_care.
    ''' </summary>
    Public Sub delet_table(ByVal table_name As String)

        ' Closing first means the Open below does not fail on a connection left open by an earlier
        ' call.
        oCmd.Connection.Close()
        Dim cmd2 As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)

        ' Open sits outside the Try, so a connection failure propagates to the caller instead of
        ' being swallowed.
        oCmd.Connection.Open()
        Try
            ' Any drop error, including a missing table, is silently ignored by the empty Catch.
            ' Dropping a table that does not exist therefore has no visible effect.
            cmd2.CommandText = "drop table " & table_name
            cmd2.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Unlike delet_table, this neither opens nor closes oCmd.Connection, so the caller must have
    ''' it open. Every error, including a closed connection, is discarded.
    ''' </summary>
    Public Sub delet_table1(ByVal table_name As String)
        Dim cmd2 As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            cmd2.CommandText = "drop table " & table_name
            cmd2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub
End Module
