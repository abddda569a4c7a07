Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Module Module5
    Public NN1, NN2, NN3, NN4, NN5, NN6 As Integer
    ''' <summary>
    ''' c_dem and c_demm use these: nun holds the number on the current row, nun1 the number on the
    ''' previous row and nuni how many changes of number have been seen so far, starting at 1 for
    ''' the first row.
    ''' </summary>
    Public nun, nun1, nuni As Integer
    ''' <summary>
    ''' tarkem fills these with the last six characters of bas15, with MCH1 the leftmost of the six
    ''' and MCH6 the final character.
    ''' </summary>
    Public MCH1, MCH2, MCH3, MCH4, MCH5, MCH6 As String
    Public N1, N2, N3, N4, N5, N6 As String
    ''' <summary>
    ''' M6 holds the bas15 text that tarkem reads and then rebuilds before writing it back.
    ''' </summary>
    Public M6, M7 As String
    ''' <summary>
    ''' Each write helper replaces this command's Connection with a new SqlConnection, opens it and
    ''' closes it in Finally. The command object itself is only a holder for that connection,
    ''' because the SQL runs on a separate SqlCommand.
    ''' </summary>
    Private oCmd As SqlClient.SqlCommand

    ''' <summary>
    ''' Slot 102 belongs to get_mmed's per-component cost lookup, and slots 200 to 204 belong to
    ''' mat_info's five queries.
    ''' </summary>
    Public data_set102 As New DataSet
    Public data_adapter102 As SqlClient.SqlDataAdapter
    Public data_row102 As DataRow

    Public data_set200 As New DataSet
    Public data_adapter200 As SqlClient.SqlDataAdapter
    Public data_row200 As DataRow
    Public data_set201 As New DataSet
    Public data_adapter201 As SqlClient.SqlDataAdapter
    Public data_row201 As DataRow
    Public data_set202 As New DataSet
    Public data_adapter202 As SqlClient.SqlDataAdapter
    Public data_row202 As DataRow
    Public data_set203 As New DataSet
    Public data_adapter203 As SqlClient.SqlDataAdapter
    Public data_row203 As DataRow
    Public data_set204 As New DataSet
    Public data_adapter204 As SqlClient.SqlDataAdapter
    Public data_row204 As DataRow

    Public query13, query3, query200, query201, query202, query203, query204, strSQL13, strSQL102, strSQL101, strSQL12, strSQL4 As String
    ''' <summary>
    ''' Each kk value is Rows.Count - 1 of its data set, which is the index of the last row, so -1
    ''' means the query returned nothing and 0 means exactly one row.
    ''' </summary>
    Public kk102, kk200, kk201, kk202, kk203, kk204 As Integer
    Public i_not As String

    Public strSQL46, strSQL45, strSQL43, strSQL42, strSQL41, strSQL40, strSQL39, strSQL38, strSQL37, strSQL26, strSQL25, strSQL24, strSQL23, strSQL20, strSQL100, strSQL89 As String
    Public strSQL36, strSQL35, strSQL34, strSQL32, strSQL30, strSQL19, strSQL18, strSQL17, strsql16, strsql15, strsql14, strsql11, strSQL10, strSQL5, strSQL3 As String
    Public strSQL, strSQL2, strSQL1 As String

    Public data_adapter46, data_adapter45, data_adapter43, data_adapter42, data_adapter41, data_adapter40, data_adapter39, data_adapter38, data_adapter37, data_adapter26, data_adapter25, data_adapter24, data_adapter23, data_adapter101, data_adapter100, data_adapter89 As SqlClient.SqlDataAdapter
    Public data_adapter36, data_adapter35, data_adapter34, data_adapter33, data_adapter32, data_adapter31, data_adapter30 As SqlClient.SqlDataAdapter
    Public data_adapter22, data_adapter21, data_adapter20, data_adapter19, data_adapter18, data_adapter17, data_adapter16, data_adapter15, data_adapter14, data_adapter13, data_adapter12 As SqlClient.SqlDataAdapter
    Public data_adapter11, data_adapter10, data_adapter9, data_adapter8, data_adapter7, data_adapter6, data_adapter5, data_adapter4, data_adapter3, data_adapter2, data_adapter1, data_adapter As SqlClient.SqlDataAdapter
    Public data_row46, data_row45, data_row43, data_row42, data_row41, data_row40, data_row39, data_row38, data_row37, data_row26, data_row25, data_row24, data_row10, data_row101, data_row23, data_row100, data_row89 As DataRow
    Public data_row36, data_row35, data_row34, data_row33, data_row32, data_row31, data_row30 As DataRow
    Public data_row22, data_row21, data_row20, data_row19, data_row18, data_row17, data_row16, data_row15, data_row14, data_row12, data_row11, data_row13, data_row9, data_row8, data_row7, data_row6, data_row5, data_row4, data_row3, data_row2, data_row1, data_row As DataRow

    Public data_set46 As New DataSet
    Public data_set45 As New DataSet
    Public data_set43 As New DataSet
    Public data_set42 As New DataSet
    Public data_set41 As New DataSet
    Public data_set40 As New DataSet
    Public data_set39 As New DataSet
    Public data_set38 As New DataSet
    Public data_set37 As New DataSet
    Public data_set26 As New DataSet
    Public data_set25 As New DataSet
    Public data_set24 As New DataSet
    Public data_set23 As New DataSet
    Public data_set101 As New DataSet
    Public data_set100 As New DataSet
    Public data_set89 As New DataSet
    Public data_set36 As New DataSet
    Public data_set35 As New DataSet
    Public data_set34 As New DataSet
    Public data_set33 As New DataSet
    Public data_set31 As New DataSet
    Public data_set32 As New DataSet
    Public data_set30 As New DataSet
    Public data_set22 As New DataSet
    Public data_set21 As New DataSet
    Public data_set20 As New DataSet
    Public data_set19 As New DataSet
    Public data_set18 As New DataSet
    Public data_set17 As New DataSet
    Public data_set16 As New DataSet
    Public data_set15 As New DataSet
    Public data_set14 As New DataSet
    Public data_set13 As New DataSet
    Public data_set12 As New DataSet
    Public data_set11 As New DataSet
    Public data_set10 As New DataSet
    Public data_set9 As New DataSet
    Public data_set8 As New DataSet
    Public data_set7 As New DataSet
    Public data_set6 As New DataSet
    Public data_set5 As New DataSet
    Public data_set4 As New DataSet
    Public data_set3 As New DataSet
    Public data_set2 As New DataSet
    Public data_set1 As New DataSet
    Public data_set As New DataSet

    ''' <summary>
    ''' These follow the same Rows.Count - 1 convention as the counters above, so tests such as
    ''' "&gt;= 0" mean at least one row and "= 0" mean exactly one row.
    ''' </summary>
    Public kk46, kk45, kk43, kk42, kk41, kk40, kk39, kk38, kk37, kk26, kk25, kk24, kk23, kk101, kk100, kk89 As Integer
    Public kk36, kk35, kk34, kk33, kk32, kk30 As Integer
    Public kk22, kk21, kk20, kk19, kk18, kk17, kk16, kk15, kk14, kk13, kk12, kk11, kk10, kk5, kk4, kk3, kk2, kk1 As Integer

    Public k3 As Integer
    ''' <summary>
    ''' mat_info fills cost_plastp_i and the *_i decimals below for the material it was last called
    ''' with. get_mmed sets mmed4 (the returned cost) and total4 (the quantity on hand); both
    ''' survive between calls.
    ''' </summary>
    Public cost_plastp_i As Decimal
    Public kmmb_i, plastp_i, kmsh_i, plasts_i, mmed_i, p1_i, p2_i, p3_i, p4_i, p5_i, p6_i, phs_i, php_i, jard_i, mmed4, total4 As Decimal
    ''' <summary>
    ''' Module-level loop index shared by tarkem, c_dem, update_mat and tr, so each of those calls
    ''' overwrites it. The update_mat error handler reads it.
    ''' </summary>
    Public i As Integer
    ''' <summary>
    ''' creditt sets deddt and cdeddt from the last matching treetable row, and tr returns its text
    ''' through ymdnow.
    ''' </summary>
    Public deb, deddt, cdeddt, ymdnow As String
    Public k1 As Integer
    ''' <summary>
    ''' Set by update_mat to the material's mcom value so that its error message can name the
    ''' material.
    ''' </summary>
    Public mat_dell As String
    Public my_1 As String = "CHANGE_ME"
    Public t_da50 As String
    Public t_da51 As String

    Public t_da52 As String

    ''' <summary>
    ''' Splits the bas15 value into six characters and replaces the one chosen by AA2 ("N1" to "N6")
    ''' with AA1. The result is written back through up_basic1. Only the last row of basics supplies
    ''' the characters, because each loop pass overwrites them. For bas15 "123456", AA1 "9" and AA2
    ''' "N3", M6 becomes "129456". Any other AA2 writes the last row's value back rebuilt from its
    ''' six characters.
    ''' </summary>
    Function tarkem(ByVal AA1 As String, ByVal AA2 As String) As String
        Try
            strSQL1 = "select * from basics"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, Module1.CSUD)
            data_adapter1.TableMappings.Add("Table", "basics")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            Module5.k1 = data_set1.Tables("basics").Rows.Count - 1
            For i = 0 To Module5.k1
                data_row1 = data_set1.Tables("basics").Rows(i)
                M6 = data_row1.Item("bas15")
                Try
                    ' Indexing is from the end, so a longer value keeps only its last six
                    ' characters: "A123456" rebuilds as "123456". A DBNull bas15 fails one line
                    ' earlier, in the assignment to M6, and lands in the outer handler.
                    MCH6 = M6.Substring(M6.Length - 1, 1)
                    MCH5 = M6.Substring(M6.Length - 2, 1)
                    MCH4 = M6.Substring(M6.Length - 3, 1)
                    MCH3 = M6.Substring(M6.Length - 4, 1)
                    MCH2 = M6.Substring(M6.Length - 5, 1)
                    MCH1 = M6.Substring(M6.Length - 6, 1)
                Catch ex As Exception
                    ' A value shorter than six characters makes one of the Substring calls get a
                    ' negative start and throw. This branch then sets the last three positions to
                    ' "0" and takes the first three from the value padded to six with zeros. For
                    ' "12" the padded text is "120000" and the rebuilt result is "120000". For
                    ' "12345" the result is "123000", because the characters read before the throw
                    ' are replaced here.
                    MCH6 = 0
                    MCH5 = 0
                    MCH4 = 0
                    Dim m6pad As String = M6.PadRight(6, "0"c)
                    MCH3 = m6pad.Substring(m6pad.Length - 4, 1)
                    MCH2 = m6pad.Substring(m6pad.Length - 5, 1)
                    MCH1 = m6pad.Substring(m6pad.Length - 6, 1)
                End Try
            Next
            ' AA2 picks which position AA1 overwrites; AA1 is stored as given, so a longer AA1
            ' lengthens the rebuilt text.
            If AA2 = "N1" Then
                MCH1 = AA1
                M6 = MCH1 & MCH2 & MCH3 & MCH4 & MCH5 & MCH6
            ElseIf AA2 = "N2" Then
                MCH2 = AA1
                M6 = MCH1 & MCH2 & MCH3 & MCH4 & MCH5 & MCH6
            ElseIf AA2 = "N3" Then
                MCH3 = AA1
                M6 = MCH1 & MCH2 & MCH3 & MCH4 & MCH5 & MCH6
            ElseIf AA2 = "N4" Then
                MCH4 = AA1
                M6 = MCH1 & MCH2 & MCH3 & MCH4 & MCH5 & MCH6
            ElseIf AA2 = "N5" Then
                MCH5 = AA1
                M6 = MCH1 & MCH2 & MCH3 & MCH4 & MCH5 & MCH6
            ElseIf AA2 = "N6" Then
                MCH6 = AA1
                M6 = MCH1 & MCH2 & MCH3 & MCH4 & MCH5 & MCH6
            End If
            ' The update has no WHERE clause, so every row of basics receives the same bas15
            ' value.
            up_basic1("basics", M6)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1269")
        End Try

    End Function

    ''' <summary>
    ''' Runs the same bas15 update as up_basic1. The difference is that the connection is created
    ''' outside the Try here, so a failure while constructing it reaches the caller, whereas
    ''' failures in Open or ExecuteNonQuery show a message.
    ''' </summary>
    Sub up_basic_tarkem(ByVal table_name As String, ByVal t1 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(Module1.CSUD)
        Try
            oCmd.Connection.Open()
            Dim update_record As String
            ' The table name is joined into the SQL text while the value goes in as a parameter,
            ' and a Nothing value becomes an empty string. With no WHERE clause every row is
            ' changed.
            update_record = "update " & table_name & " set  bas15 = @t1"
            Dim cmd As New SqlClient.SqlCommand(update_record, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t1", If(t1, ""))
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1268")
        Finally
            ' The connection closes whether the update succeeded or not.
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Updates bas15 on every row of the named table. Connection creation sits inside the Try, and
    ''' the Function has no Return, so it yields Nothing.
    ''' </summary>
    Function up_basic1(ByVal table_name As String, ByVal t1 As String)
        Try
            oCmd = New SqlClient.SqlCommand
            oCmd.Connection = New SqlClient.SqlConnection(Module1.CSUD)
            oCmd.Connection.Open()
            Dim update_record As String
            update_record = "update " & table_name & " set  bas15 = @t1"
            Dim cmd As New SqlClient.SqlCommand(update_record, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t1", If(t1, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1259")
        Finally
            oCmd.Connection.Close()
        End Try
    End Function


    ''' <summary>
    ''' Looks up treetable rows whose acom equals t1 and copies depo and credeb from the last row
    ''' returned into deddt and cdeddt. depo also goes into Module1.depdt when credeb is 1, or into
    ''' Module1.cepdt when credeb is 2. When nothing matches, none of these fields change. The
    ''' table_name argument does not affect the query.
    ''' </summary>
    Function creditt(ByVal table_name As String, ByVal t1 As String)
        Try
            query3 = "select * from treetable where acom = @acom"
            Module5.data_adapter3 = New SqlClient.SqlDataAdapter(query3, Module1.CSUD)
            Module5.data_adapter3.SelectCommand.Parameters.AddWithValue("@acom", If(t1, ""))
            Module5.data_set3 = New DataSet
            Module5.data_adapter3.Fill(Module5.data_set3)
            Module5.kk3 = Module5.data_set3.Tables(0).Rows.Count - 1
            If Module5.kk3 >= 0 Then
                ' The query has no ORDER BY, so with several matches the row treated as last
                ' follows whatever order the server returns.
                Module5.data_row3 = Module5.data_set3.Tables(0).Rows(Module5.kk3)
                Module5.deddt = Module5.data_row3.Item("depo")
                Module5.cdeddt = Module5.data_row3.Item("credeb")
                ' Only one of depdt and cepdt is written per call; the other keeps the value left
                ' by an earlier call. For credeb 2 with depo "150", cepdt becomes "150".
                If Module5.data_row3.Item("credeb") = 1 Then
                    Module1.depdt = Module5.data_row3.Item("depo")
                ElseIf Module5.data_row3.Item("credeb") = 2 Then
                    Module1.cepdt = Module5.data_row3.Item("depo")
                End If

                ' An empty depdt or cepdt is replaced with 0 so that callers get a number-like
                ' value rather than an empty string.
                If Module1.depdt = "" Then
                    Module1.depdt = 0
                End If
                If Module1.cepdt = "" Then
                    Module1.cepdt = 0
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1260")
        End Try
    End Function

    ''' <summary>
    ''' Counts how many distinct document numbers the table holds, up to 20. Module1.tajw becomes
    ''' "d" once the twentieth distinct number is reached and "e" each time a new number appears
    ''' below that. If the table is empty or holds a single number, tajw is not touched and keeps
    ''' its previous value.
    ''' </summary>
    Function c_dem(ByVal table_name As String)
        ' The documents of strmov and of the drarador3N tables are numbered in strmov1 and taa01.
        Dim n_col As String = If(table_name = "strmov", "strmov1", If(table_name Like "drarador3#", "taa01", "bnumber"))
        Try
            ' bill9 is ordered and read by bill901 instead of n_col.
            If table_name = "bill9" Then
                query3 = "select * from " & table_name & " order by bill901"
            Else
                query3 = "select * from " & table_name & " order by " & n_col
            End If
            Module5.data_adapter3 = New SqlClient.SqlDataAdapter(query3, Module1.CSUD)
            Module5.data_set3 = New DataSet
            Module5.data_adapter3.Fill(Module5.data_set3)
            Module5.kk3 = Module5.data_set3.Tables(0).Rows.Count - 1
            ' Because the rows arrive ordered by the numbering column, equal numbers sit next to
            ' each other, and counting changes between neighbours counts distinct values. For
            ' numbers 1,1,2,3 nuni ends at 3 and tajw is "e".
            If Module5.kk3 >= 0 Then
                Module5.nuni = 0
                For i = 0 To Module5.kk3
                    Module5.data_row3 = Module5.data_set3.Tables(0).Rows(i)
                    If i = 0 Then
                        If table_name = "bill9" Then
                            Module5.nun = Module5.data_row3.Item("bill901")
                        Else
                            ' nun is an Integer, so a value that cannot convert (DBNull or
                            ' non-numeric text) throws and ends in the message box.
                            Module5.nun = Module5.data_row3.Item(n_col)
                        End If
                        Module5.nun1 = Module5.nun
                        Module5.nuni = 1 + Module5.nuni
                    ElseIf i > 0 Then
                        If table_name = "bill9" Then
                            Module5.nun = Module5.data_row3.Item("bill901")
                        Else
                            Module5.nun = Module5.data_row3.Item(n_col)
                        End If
                        If Module5.nun <> Module5.nun1 Then
                            Module5.nun1 = Module5.nun
                            Module5.nuni = 1 + Module5.nuni
                            ' At 20 distinct numbers the loop stops early, since the answer can no
                            ' longer change.
                            If Module5.nuni >= 20 Then
                                Module1.tajw = "d"
                                Exit For
                            Else
                                Module1.tajw = "e"
                            End If
                        End If
                    End If

                Next

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1261")
        End Try
    End Function

    ''' <summary>
    ''' Sets Module1.tajw from the row count alone. "d" means at least six rows, because kk3 is
    ''' Rows.Count - 1: five rows give kk3 4 and "e". An empty table also gives "e".
    ''' </summary>
    Function c_dem1(ByVal table_name As String)
        Try

            query3 = "select * from " & table_name & " "

            Module5.data_adapter3 = New SqlClient.SqlDataAdapter(query3, Module1.CSUD)
            Module5.data_set3 = New DataSet
            Module5.data_adapter3.Fill(Module5.data_set3)
            Module5.kk3 = Module5.data_set3.Tables(0).Rows.Count - 1

            If Module5.kk3 >= 5 Then
                Module1.tajw = "d"

            Else
                Module1.tajw = "e"

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2694")
        End Try
    End Function


    ''' <summary>
    ''' Counts taa01 changes like c_dem, but over the whole table in the order the server returns
    ''' it, with no ORDER BY. A value that comes back after a different one is therefore counted
    ''' again: 1,2,1 gives nuni 3. tajw is left unchanged when fewer than two different values
    ''' appear.
    ''' </summary>
    Function c_demm(ByVal table_name As String)
        Try
            query3 = "select * from " & table_name & " "

            Module5.data_adapter3 = New SqlClient.SqlDataAdapter(query3, Module1.CSUD)
            Module5.data_set3 = New DataSet
            Module5.data_adapter3.Fill(Module5.data_set3)
            Module5.kk3 = Module5.data_set3.Tables(0).Rows.Count - 1
            If Module5.kk3 >= 0 Then
                Module5.nuni = 0
                ' This loop declares its own i, so the module-level i is not changed here.
                For i As Integer = 0 To Module5.kk3
                    Module5.data_row3 = Module5.data_set3.Tables(0).Rows(i)
                    If i = 0 Then
                        Module5.nun = Module5.data_row3.Item("taa01")
                        Module5.nun1 = Module5.nun
                        Module5.nuni = 1 + Module5.nuni
                    ElseIf i > 0 Then
                        Module5.nun = Module5.data_row3.Item("taa01")
                        If Module5.nun <> Module5.nun1 Then
                            Module5.nun1 = Module5.nun
                            Module5.nuni = 1 + Module5.nuni
                            If Module5.nuni >= 20 Then
                                Module1.tajw = "d"
                                Exit For
                            Else
                                Module1.tajw = "e"
                            End If
                        End If
                    End If

                Next

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3203")
        End Try
    End Function

    ''' <summary>
    ''' Removes every line of document number t_num carrying either of the two bkind values مبيع
    ''' نقدي and مبيع آجل. It searches each table named by treetable rows with cchek 0 or 1 and by
    ''' treetable1 rows with mchek 1 or 4, then clears the matching daily and profit entries. A
    ''' failing query (for example a resolved table that does not exist) jumps to the handler and
    ''' skips every remaining table, including daily and profit.
    ''' </summary>
    Function chek_del_num(ByVal t_num As String)
        Try
            Dim ds1, ds2 As New DataSet
            ' Val keeps the leading number and the result is stored back as text, so "007" becomes
            ' "7", "12.50" becomes "12.5" and an empty string becomes "0". That normalised text is
            ' what gets matched against bnumber.
            t_num = Val(t_num)
            Dim str, str1 As String
            str = "select * from treetable where cchek = 1 or cchek = 0 order by fraction"

            Dim Da1 As New SqlClient.SqlDataAdapter(str, CSUD)


            ds1 = New DataSet
            Da1.Fill(ds1)
            Dim i As Integer

            If ds1.Tables(0).Rows.Count - 1 >= 0 Then
                For i = 0 To ds1.Tables(0).Rows.Count - 1

                    ' The acom value passed through Modify_table three times is used as a table
                    ' name in the FROM clause below.
                    str1 = Modify_table(ds1.Tables(0).Rows(i).Item("acom"))
                    str1 = Modify_table(str1)
                    str1 = Modify_table(str1)


                    Dim str7 As String
                    ' AND binds tighter than OR, so the filter reads (first kind and number) or
                    ' (second kind and number).
                    str7 = "select * from " & str1 & " where bkind = 'مبيع نقدي'" & " and bnumber = '" & t_num & "'" & " or " & "bkind ='مبيع آجل'" & " and bnumber = '" & t_num & "'"
                    Dim Da7 As New SqlClient.SqlDataAdapter(str7, CSUD)


                    ds2 = New DataSet
                    Da7.Fill(ds2)
                    ' The lookup only decides whether to delete. The deletes then run once per
                    ' kind, each with its own connection.
                    If ds2.Tables(0).Rows.Count - 1 >= 0 Then
                        delet_record(str1, "bnumber", t_num, "bkind", "مبيع آجل")
                        delet_record(str1, "bnumber", t_num, "bkind", "مبيع نقدي")
                    End If

                Next
            End If

            ' The same search is repeated for the tables named by treetable1, whose name column is
            ' mcom.
            str = "select * from treetable1 where mchek = 1 or mchek = 4 order by mfraction"

            Dim Da11 As New SqlClient.SqlDataAdapter(str, CSUD)


            ds1 = New DataSet
            Da11.Fill(ds1)

            If ds1.Tables(0).Rows.Count - 1 >= 0 Then
                For i = 0 To ds1.Tables(0).Rows.Count - 1

                    str1 = Modify_table(ds1.Tables(0).Rows(i).Item("mcom"))
                    str1 = Modify_table(str1)
                    str1 = Modify_table(str1)


                    Dim str7 As String
                    str7 = "select * from " & str1 & " where bkind = 'مبيع نقدي'" & " and bnumber = '" & t_num & "'" & " or " & "bkind ='مبيع آجل'" & " and bnumber = '" & t_num & "'"
                    Dim Da7 As New SqlClient.SqlDataAdapter(str7, CSUD)


                    ds2 = New DataSet
                    Da7.Fill(ds2)
                    If ds2.Tables(0).Rows.Count - 1 >= 0 Then
                        delet_record(str1, "bnumber", t_num, "bkind", "مبيع آجل")
                        delet_record(str1, "bnumber", t_num, "bkind", "مبيع نقدي")
                    End If

                Next
            End If

            ' daily rows store the kind and the number in a single bkind text separated by one
            ' space, so t_num "12" removes rows whose bkind is the kind followed by " 12".
            delet_record2("daily", "bkind", "مبيع آجل " & t_num)
            delet_record2("daily", "bkind", "مبيع نقدي " & t_num)

            ' profit rows are keyed by bnumber and bkind, in the same way as the per-account
            ' tables.
            delet_record("profit", "bnumber", t_num, "bkind", "مبيع آجل")
            delet_record("profit", "bnumber", t_num, "bkind", "مبيع نقدي")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1262")
        End Try

    End Function

    ''' <summary>
    ''' Follows the same steps as chek_del_num, but for the two bkind values شراء نقدي and شراء آجل.
    ''' The table selection, the number normalisation and the daily and profit clean-up are
    ''' identical, so a change to one routine's flow applies to both.
    ''' </summary>
    Function chek_del_num1(ByVal t_num As String)
        Try
            Dim ds1, ds2 As New DataSet
            t_num = Val(t_num)
            Dim str, str1 As String
            str = "select * from treetable where cchek = 1 or cchek = 0 order by fraction"

            Dim Da1 As New SqlClient.SqlDataAdapter(str, CSUD)


            ds1 = New DataSet
            Da1.Fill(ds1)
            Dim i As Integer

            If ds1.Tables(0).Rows.Count - 1 >= 0 Then
                For i = 0 To ds1.Tables(0).Rows.Count - 1

                    str1 = Modify_table(ds1.Tables(0).Rows(i).Item("acom"))
                    str1 = Modify_table(str1)
                    str1 = Modify_table(str1)


                    Dim str7 As String
                    ' As in chek_del_num, AND binds tighter than OR, which keeps both kinds tied
                    ' to the same number.
                    str7 = "select * from " & str1 & " where bkind = 'شراء نقدي'" & " and bnumber = '" & t_num & "'" & " or " & "bkind ='شراء آجل'" & " and bnumber = '" & t_num & "'"
                    Dim Da7 As New SqlClient.SqlDataAdapter(str7, CSUD)


                    ds2 = New DataSet
                    Da7.Fill(ds2)
                    If ds2.Tables(0).Rows.Count - 1 >= 0 Then
                        delet_record(str1, "bnumber", t_num, "bkind", "شراء آجل")
                        delet_record(str1, "bnumber", t_num, "bkind", "شراء نقدي")
                    End If

                Next
            End If

            str = "select * from treetable1 where mchek = 1 or mchek = 4 order by mfraction"

            Dim Da11 As New SqlClient.SqlDataAdapter(str, CSUD)


            ds1 = New DataSet
            Da11.Fill(ds1)

            If ds1.Tables(0).Rows.Count - 1 >= 0 Then
                For i = 0 To ds1.Tables(0).Rows.Count - 1

                    str1 = Modify_table(ds1.Tables(0).Rows(i).Item("mcom"))
                    str1 = Modify_table(str1)
                    str1 = Modify_table(str1)


                    Dim str7 As String
                    str7 = "select * from " & str1 & " where bkind = 'شراء نقدي'" & " and bnumber = '" & t_num & "'" & " or " & "bkind ='شراء آجل'" & " and bnumber = '" & t_num & "'"
                    Dim Da7 As New SqlClient.SqlDataAdapter(str7, CSUD)


                    ds2 = New DataSet
                    Da7.Fill(ds2)
                    If ds2.Tables(0).Rows.Count - 1 >= 0 Then
                        delet_record(str1, "bnumber", t_num, "bkind", "شراء آجل")
                        delet_record(str1, "bnumber", t_num, "bkind", "شراء نقدي")
                    End If

                Next
            End If

            ' The daily key is again the kind, a space and the normalised number.
            delet_record2("daily", "bkind", "شراء آجل " & t_num)
            delet_record2("daily", "bkind", "شراء نقدي " & t_num)

            delet_record("profit", "bnumber", t_num, "bkind", "شراء آجل")
            delet_record("profit", "bnumber", t_num, "bkind", "شراء نقدي")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1263")
        End Try

    End Function


    ''' <summary>
    ''' Deletes the rows of table_name where column t1 equals t2 and column t3 equals t4. Table and
    ''' column names are joined into the SQL text; the two values are parameters, with Nothing sent
    ''' as an empty string. Errors from opening or executing are shown rather than thrown. An error
    ''' while creating the connection happens before the Try and reaches the caller.
    ''' </summary>
    Public Sub delet_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(Module1.CSUD)
        Try
            oCmd.Connection.Open()
            Dim update_record As String
            update_record = "delete from " & table_name & " where " & t1 & " = @t2" & " and " & t3 & " = @t4"
            Dim cmd As New SqlClient.SqlCommand(update_record, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            cmd.Parameters.AddWithValue("@t4", If(t4, ""))
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1267")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the rows where column t1 equals t2, using the same connection handling as
    ''' delet_record.
    ''' </summary>
    Public Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(Module1.CSUD)
        Try
            oCmd.Connection.Open()
            Dim update_record As String
            update_record = "delete from " & table_name & " where " & t1 & " = @t2" & " "

            Dim cmd As New SqlClient.SqlCommand(update_record, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1266")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the running quantity and moving average cost of one material. mat_num must match
    ''' exactly one treetable1 row by mcom, mnumber, trem10 or trem11; that row gives the three unit
    ''' names, the factors sub1 and sub2 and mchek. The material's movement table is then read in
    ''' bdate, orderz order. Each row is classified as incoming or outgoing by its mat11 code and
    ''' bkind, and its quantity, cost, profit and profit percentage are written back with
    ''' update_record7. Because each row builds on the previous one, a row's stored values are
    ''' correct only after every earlier row has been processed in this order.
    ''' </summary>
    Sub update_mat(ByVal mat_num As String)
        Try
            Dim MMED, ppu, ppu1, ppu2, ppu4, p_old1, total0, thm1 As Decimal
            Dim latest_price As DataRow
            ' An empty material name does nothing.
            If mat_num <> "" Then
                Dim ds1 As New DataSet
                strSQL12 = "select * from treetable1 where mcom = @mat or mnumber = @mat or trem10 = @mat or trem11 = @mat "
                data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@mat", mat_num)
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)

                kk12 = data_set12.Tables(0).Rows.Count - 1

                Dim app, sub1, sub2, unite11, unite22, unite33 As String
                Dim thmm, total, thm, sum_invo_mat, aza, azb, percn As Decimal
                ' Exactly one match is required: no match, or several matches, shows a message and
                ' returns without changing anything.
                If kk12 = 0 Then
                    data_row12 = data_set12.Tables(0).Rows(kk12)
                    sub1 = Val(data_row12.Item("sub1"))

                    ' A missing or non-positive factor becomes 1, so that unit conversion never
                    ' multiplies or divides by zero. sub1 and sub2 hold the numbers as text and
                    ' convert back when used in arithmetic.
                    If sub1 <= 0 Then
                        sub1 = 1
                    End If

                    sub2 = Val(data_row12.Item("sub2"))
                    If sub2 <= 0 Then
                        sub2 = 1
                    End If

                    ' A row's unit column is compared with these three names. unite1 is the base
                    ' unit (factor 1), unite2 is worth sub1 base units and unite3 is worth sub2
                    ' base units.
                    unite11 = data_row12.Item("unite1")
                    unite22 = data_row12.Item("unite2")
                    unite33 = data_row12.Item("unite3")
                    mat_dell = data_row12.Item("mcom")
                    ' Three Modify_table passes over mcom give the name of the movement table read
                    ' below.
                    app = Modify_table(mat_dell)
                    app = Modify_table(app)
                    app = Modify_table(app)


                Else
                    MsgBox("الرجاء التحقق من اسم المادة " & mat_num, MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                Dim str As String = "select * from " & app & " order by bdate , orderz "

                Dim da1 As New SqlClient.SqlDataAdapter(str, CSUD)


                ds1 = New DataSet
                da1.Fill(ds1)
                Dim rowsCountb As Integer = ds1.Tables(0).Rows.Count - 1
                ' A material with no movement rows is left as it is.
                If rowsCountb < 0 Then
                    Exit Sub
                End If
                ' total is the running quantity in base units and MMED the running average cost
                ' per base unit; both carry from one row to the next.
                total = 0

                For i = 0 To rowsCountb

                    Dim r As DataRow = ds1.Tables(0).Rows(i)
                    i_not = i
                    Dim bk As String = r.Item("bkind")
                    Dim matr6 As String = r.Item("mat11")
                    ' The row's bnumber is kept here so that the error message can name the
                    ' document that was being processed.
                    i_not = r.Item("bnumber")
                    If i_not = 2256 Then
                        Dim a As String
                        a = i_not
                    End If

                    ' Purchase returns still coded "0" are given i7 (credit) or i8 (cash). The new
                    ' code is set both in memory and in the table, so the outgoing branch below
                    ' handles them now and on later runs.
                    If (r.Item("bkind") = "مرتجع شراء آجل" Or r.Item("bkind") = "مرتجع شراء نقدي") AndAlso matr6 = "0" Then
                        If r.Item("bkind") = "مرتجع شراء آجل" Then
                            r.Item("mat11") = "i7"

                            update_record6(app, "i7", r.Item("serial"))
                        ElseIf r.Item("bkind") = "مرتجع شراء نقدي" Then
                            r.Item("mat11") = "i8"
                            update_record6(app, "i8", r.Item("serial"))
                        End If
                    End If
                    ' The first row has no earlier cost to average with, so it is handled
                    ' separately from the rows after it.
                    If i = 0 Then
                        If r.Item("mat11") = "i11" Or r.Item("mat11") = "i5" Or r.Item("mat11") = "i6" Or r.Item("mat11") = "i13" Or r.Item("mat11") = "i15" Or r.Item("mat11") = "i4" Or r.Item("mat11") = "i3" Or (r.Item("mat11") = "i12" And r.Item("bkind") = "مناقلة إدخال") Or r.Item("mat11") = "i13" Or r.Item("bkind") = "تكليف إدخال" Or r.Item("mat11") = "i25" Then

                            ' Quantity is amo plus ppu3 in the row's unit, converted to base units
                            ' by the unit factor. With sub1 12, two units of unite2 give 24. If
                            ' the unit matches none of the three names, thm keeps its value from
                            ' the previous row.
                            sum_invo_mat = CDbl(r.Item("amo")) + CDbl(r.Item("ppu3"))
                            If r.Item("unite").ToString = unite11 Then
                                thm = sum_invo_mat * 1
                            ElseIf r.Item("unite") = unite22 Then
                                thm = sum_invo_mat * sub1

                            ElseIf r.Item("unite") = unite33 Then
                                thm = sum_invo_mat * sub2

                            End If

                            ' For mchek 5 the incoming quantity is also recorded as outgoing, so
                            ' the running total does not move. This holds in every branch, and
                            ' such a material's total stays at its starting 0.
                            If data_row12.Item("mchek") = 5 Then
                                thmm = thm
                            Else
                                thmm = 0
                            End If
                            total = total + (thm - thmm)

                            ' On an incoming first row the cost becomes the row's own price per
                            ' base unit: ppu 60 on unite2 with sub1 12 gives 5.
                            If r.Item("unite") = unite11 Then

                                ppu1 = Val(r.Item("ppu"))
                                ppu4 = ppu1
                                ppu = ppu1
                                MMED = ppu4
                                azb = 0
                                aza = 0
                                percn = 0
                            ElseIf r.Item("unite") = unite22 Then

                                ppu1 = Val(r.Item("ppu")) / sub1
                                ppu4 = Format(ppu1, "n4")
                                ppu = ppu1
                                MMED = ppu4
                                azb = 0
                                aza = 0
                                percn = 0
                            ElseIf r.Item("unite") = unite33 Then

                                ppu1 = Val(r.Item("ppu")) / sub2
                                ppu4 = Format(ppu1, "n4")
                                ppu = ppu1
                                MMED = ppu4
                                azb = 0
                                aza = 0
                                percn = 0
                            End If
                            ' A sales return on the first row replaces the cost set above. For
                            ' unite1 the cost becomes 0, because this code only runs when i is 0;
                            ' for unite2 and unite3 it becomes the row price per base unit.
                            If r.Item("bkind") = "مرتجع مبيع نقدي" Or r.Item("bkind") = "مرتجع مبيع آجل" Then
                                If r.Item("unite") = unite11 Then
                                    ppu1 = Val(r.Item("ppu"))
                                    If i = 0 Then
                                        ppu4 = 0
                                    Else
                                        ppu4 = ppu1
                                    End If
                                    ppu = ppu1
                                    MMED = ppu4
                                    azb = 0
                                    aza = 0
                                    percn = 0
                                ElseIf r.Item("unite") = unite22 Then
                                    ppu1 = Val(r.Item("ppu")) / sub1
                                    ppu4 = ppu1
                                    ppu = ppu1
                                    MMED = ppu4
                                    azb = 0
                                    aza = 0
                                    percn = 0
                                ElseIf r.Item("unite") = unite33 Then
                                    ppu1 = Val(r.Item("ppu")) / sub2
                                    ppu4 = ppu1
                                    ppu = ppu1
                                    MMED = ppu4
                                    azb = 0
                                    aza = 0
                                    percn = 0
                                End If
                            End If

                        ElseIf r.Item("mat11") = "i1" Or r.Item("mat11") = "i2" Or r.Item("mat11") = "i18" Or r.Item("mat11") = "i24" Or r.Item("mat11") = "i7" Or r.Item("mat11") = "i8" Or (r.Item("mat11") = "i12" And r.Item("bkind") = "مناقلة إخراج") Or r.Item("mat11") = "i16" Or r.Item("mat11") = "i26" Then

                            ' An outgoing first row reduces the running total and sets the cost to
                            ' 0, because there is no stock cost yet. The whole selling price per
                            ' base unit (ppu2) therefore counts as margin.
                            sum_invo_mat = CDbl(r.Item("amo")) + CDbl(r.Item("ppu3"))
                            If r.Item("unite") = unite11 Then
                                thmm = sum_invo_mat * 1
                                ppu2 = Val(r.Item("ppu")) / 1
                            ElseIf r.Item("unite") = unite22 Then
                                thmm = sum_invo_mat * sub1
                                ppu2 = Val(r.Item("ppu")) / sub1
                            ElseIf r.Item("unite") = unite33 Then
                                thmm = sum_invo_mat * sub2
                                ppu2 = Val(r.Item("ppu")) / sub2
                            End If
                            thm = 0
                            total = total + thm - thmm

                            ppu4 = 0
                            MMED = ppu4
                            ppu = ppu4

                            ' aza is the margin after the row's discount and azb the margin before
                            ' it. Both are zero-based here because ppu4 is 0.
                            aza = (ppu2 - ppu4) * thmm - r.Item("discount")
                            azb = (ppu2 - ppu4) * thmm
                            If aza = 0 Then
                                percn = 0
                            Else
                                ' The percentage is taken only against a positive msum, which
                                ' avoids dividing by zero.
                                If Val(r.Item("msum")) > 0 Then
                                    percn = (aza * 100) / r.Item("msum")
                                Else
                                    percn = 0
                                End If

                            End If

                        End If
                    ElseIf r.Item("mat11") = "i11" Or r.Item("mat11") = "i5" Or r.Item("mat11") = "i6" Or r.Item("mat11") = "i13" Or r.Item("mat11") = "i15" Or r.Item("mat11") = "i4" Or r.Item("mat11") = "i3" Or r.Item("mat11") = "i19" Or (r.Item("mat11") = "i12" And r.Item("bkind") = "مناقلة إدخال") Or r.Item("mat11") = "i13" Or r.Item("bkind") = "تكليف إدخال" Or r.Item("mat11") = "i25" Then
                        latest_price = ds1.Tables(0).Rows(i - 1)
                        ' p_old1 is the average cost carried from the previous row, used as the
                        ' weight for the stock already on hand.
                        p_old1 = MMED

                        ' Val is used here instead of CDbl, so a non-numeric amo or ppu3 counts as
                        ' 0 instead of throwing.
                        sum_invo_mat = Val(r.Item("amo")) + Val(r.Item("ppu3"))
                        If r.Item("unite") = unite11 Then
                            thm = sum_invo_mat * 1
                            ppu1 = Val(r.Item("ppu")) / 1

                        ElseIf r.Item("unite") = unite22 Then
                            thm = sum_invo_mat * sub1
                            ppu1 = Val(r.Item("ppu")) / sub1

                        ElseIf r.Item("unite") = unite33 Then
                            thm = sum_invo_mat * sub2
                            ppu1 = Val(r.Item("ppu")) / sub2


                        End If

                        ' The unit price is rounded to four decimals before it enters the average.
                        ppu1 = CDbl(Format(ppu1, "N4"))

                        If data_row12.Item("mchek") = 5 Then
                            thmm = thm
                        Else
                            thmm = 0
                        End If
                        total = total + (thm - thmm)
                        thm1 = thm
                        ' total0 is the quantity on hand before this row arrived. When mchek is 5,
                        ' total did not grow, so total0 is the negative of thm and the cost falls
                        ' through to the row price.
                        total0 = total - thm
                        ppu = ppu1

                        ' Transfers in and sales returns bring stock back at the current average,
                        ' so the cost does not change.
                        If r.Item("bkind") = "مناقلة إدخال" Or r.Item("bkind") = "مرتجع مبيع نقدي" Or r.Item("bkind") = "مرتجع مبيع آجل" Then
                            ppu4 = MMED
                            MMED = ppu4
                        Else
                            ' With no stock on hand, or negative stock, the new cost is simply the
                            ' row's price.
                            If total0 <= 0 Then
                                ppu4 = ppu1
                                MMED = ppu4
                            Else
                                ' Weighted average of old stock and new arrival: 10 units at 4
                                ' plus 5 units at 7 gives total 15 and cost (40 + 35) / 15 = 5.
                                ' The result is rounded to four decimals.
                                ppu4 = (p_old1 * total0 + ppu1 * thm1) / total

                                MMED = CDbl(Format(ppu4, "n4"))

                            End If
                        End If
                        ' Incoming rows carry no profit.
                        azb = 0
                        aza = 0
                        percn = 0
                    ElseIf r.Item("mat11") = "i1" Or r.Item("mat11") = "i2" Or r.Item("mat11") = "i18" Or r.Item("mat11") = "i24" Or r.Item("mat11") = "i7" Or r.Item("mat11") = "i8" Or (r.Item("mat11") = "i12" And r.Item("bkind") = "مناقلة إخراج") Or r.Item("mat11") = "i16" Or r.Item("bkind") = "تكليف إخراج" Or r.Item("mat11") = "i26" Then


                        ' Outgoing rows leave at the current average cost. The margin per base
                        ' unit is the selling price ppu2 minus that cost, multiplied by the base
                        ' quantity.
                        sum_invo_mat = CDbl(r.Item("amo")) + CDbl(r.Item("ppu3"))
                        If r.Item("unite") = unite11 Then
                            thmm = sum_invo_mat * 1
                            ppu2 = Val(r.Item("ppu")) / 1
                        ElseIf r.Item("unite") = unite22 Then
                            thmm = sum_invo_mat * sub1
                            ppu2 = Val(r.Item("ppu")) / sub1
                        ElseIf r.Item("unite") = unite33 Then
                            thmm = sum_invo_mat * sub2
                            ppu2 = Val(r.Item("ppu")) / sub2
                        End If

                        ' Mirrors the incoming branch: for mchek 5 the outgoing quantity is also
                        ' booked as incoming, so total stays unchanged.
                        If data_row12.Item("mchek") = 5 Then
                            thm = thmm
                        Else
                            thm = 0
                        End If
                        total = total + (thm - thmm)

                        ppu4 = MMED
                        ppu = ppu4

                        ' With cost 5, three units sold at 8 and a discount of 1, azb is 9 and aza
                        ' is 8. An msum of 24 then gives percn 33.33.
                        aza = (ppu2 - ppu4) * thmm - Val(r.Item("discount"))
                        azb = (ppu2 - ppu4) * thmm
                        If aza = 0 Then
                            percn = 0
                        ElseIf Not r.Item("msum") = 0 Then
                            percn = (aza * 100) / r.Item("msum")
                        Else
                            percn = 0
                        End If
                        ' Transfers out move stock without a sale, so their margin and percentage
                        ' are cleared.
                        If (r.Item("bkind") = "مناقلة إخراج") Then
                            aza = 0
                            azb = 0
                            percn = 0
                        End If

                    End If

                    ' Cost, margin, price and percentage are rounded to the format in
                    ' Module1.countn, and quantities to four decimals, by formatting them as text
                    ' and converting back.
                    azb = azb.ToString(Module1.countn)
                    azb = CDbl(azb)
                    aza = aza.ToString(Module1.countn)
                    aza = CDbl(aza)
                    percn = percn.ToString(Module1.countn)
                    percn = CDbl(percn)
                    ppu4 = ppu4.ToString(Module1.countn)
                    ppu4 = CDbl(ppu4)
                    ppu = ppu.ToString(Module1.countn)
                    ppu = CDbl(ppu)
                    thm = thm.ToString("N4")
                    thm = CDbl(thm)
                    thmm = thmm.ToString("N4")
                    thmm = CDbl(thmm)
                    total = total.ToString("N4")
                    total = CDbl(total)
                    ' For sales and the other outgoing kinds, mat9 receives ppu2, the selling
                    ' price per base unit. All other rows get ppu1, the incoming price per base
                    ' unit.
                    If r.Item("bkind") = "مبيع نقدي" Or r.Item("bkind") = "مبيع بطاقة" Or r.Item("bkind") = "مبيع آجل" Or r.Item("bkind") = "مرتجع شراء آجل" Or r.Item("bkind") = "مرتجع شراء نقدي" Or r.Item("bkind") = "تصنيع إخراج" Or r.Item("bkind") = "مناقلة إخراج" Or r.Item("bkind") = "تكليف إخراج" Then
                        ' Column mapping: c_amount gets total, mmed gets ppu4, profit gets azb
                        ' (the margin before discount), perprof gets percn (computed from aza, the
                        ' margin after discount), lsel gets ppu, a_in gets thm and a_out gets
                        ' thmm.
                        update_record7(app, total, ppu4, azb, percn, ppu, thm, thmm, ppu2, r.Item("serial"))
                    Else
                        update_record7(app, total, ppu4, azb, percn, ppu, thm, thmm, ppu1, r.Item("serial"))
                    End If

                Next

            End If
        Catch ex As Exception
            Dim a1 As String
            a1 = i
            ' Any exception ends the walk. Rows already written keep their new values and later
            ' rows keep their old ones.
            MsgBox(ex.Message & " " & mat_dell & " فاتورة " & i_not, MsgBoxStyle.Exclamation, "DorroRio - A1264")
            i = a1
        End Try
    End Sub

    ''' <summary>
    ''' Returns a material's average cost as of date1 and leaves its quantity in total4. With
    ''' invo_kind "2", the unique treetable1 match decides the method through mchek. With invo_kind
    ''' 1, all rows up to the date are read. When neither path applies, or the material does not
    ''' match exactly one row, mmed4 and total4 keep their values from the previous call and are
    ''' still rounded and returned. After an error the Function returns Nothing.
    ''' </summary>
    Function get_mmed(ByVal matname As String, ByVal date1 As String, ByVal invo_kind As String)
        Try
            Dim appb, appa, appc, det, unite11, unite22, unite33, unite44 As String
            Dim sub1, sub2, sub11, amm, mmed22 As Decimal
            Dim i As Integer
            ' Get_t's result is used as the movement table name in the queries below.
            appa = Get_t(matname, 1)

            query3 = "select * from treetable1 where mnumber = @mat or trem10 = @mat or trem11 = @mat"

            Module5.data_adapter3 = New SqlClient.SqlDataAdapter(query3, Module1.CSUD)
            Module5.data_adapter3.SelectCommand.Parameters.AddWithValue("@mat", If(matname, ""))
            Module5.data_set3 = New DataSet
            Module5.data_adapter3.Fill(Module5.data_set3)
            Module5.kk3 = Module5.data_set3.Tables(0).Rows.Count - 1

            If invo_kind = "2" Then
                If kk3 = 0 Then
                    data_row3 = Module5.data_set3.Tables(0).Rows(kk3)
                    det = data_row3.Item("mchek")
                    If det = "1" Or det = "6" Then
                        ' For mchek 1 or 6, the cost is the mmed of the latest row on or before
                        ' date1, taking the highest orderz within that date.
                        strSQL101 = "select top 1 * from " & appa & " where bdate <= @date1 order by bdate DESC,orderz DESC"
                        Module5.data_adapter101 = New SqlClient.SqlDataAdapter(strSQL101, Module1.CSUD)
                        Module5.data_adapter101.SelectCommand.Parameters.AddWithValue("@date1", If(date1, ""))
                        Module5.data_set101 = New DataSet
                        Module5.data_adapter101.Fill(Module5.data_set101)
                        Module5.kk101 = Module5.data_set101.Tables(0).Rows.Count - 1
                        If Module5.kk101 >= 0 Then


                            data_row101 = Module5.data_set101.Tables(0).Rows(kk101)
                            mmed4 = Module5.data_row101.Item("mmed")
                            mmed4 = CDbl(mmed4.ToString(Module1.countn))

                        Else
                            mmed4 = 0
                        End If

                        Dim a_in1, a_out1, a_in, a_out As Decimal

                        total4 = 0
                        a_in1 = 0
                        Using con As New SqlClient.SqlConnection(CSUD)
                            Dim cmd As New SqlClient.SqlCommand


                            Try
                                cmd.Connection = con
                                cmd.CommandText = 1
                                cmd.CommandText = "Select SUM(a_in)FROM " & appa & " WHERE bdate <= @date1 "
                                cmd.Parameters.AddWithValue("@date1", If(date1, ""))
                                con.Open()
                                ' SUM over no rows yields DBNull, which cannot be assigned to a
                                ' Decimal. The Catch takes over, and a_in1 stays at its starting
                                ' 0.
                                a_in1 = cmd.ExecuteScalar()
                            Catch ex As Exception
                                a_in = 0
                            Finally
                                con.Close()
                            End Try
                        End Using
                        ' FormatCurrency rounds to two decimals, and the text converts back to a
                        ' Decimal. Quantity on hand is the sum of a_in minus the sum of a_out up
                        ' to date1.
                        a_in = FormatCurrency(a_in1, 2)
                        a_out1 = 0
                        Using con As New SqlClient.SqlConnection(CSUD)
                            Dim cmd As New SqlClient.SqlCommand


                            Try
                                cmd.Connection = con
                                cmd.CommandText = 1
                                cmd.CommandText = "Select SUM(a_out)FROM " & appa & " WHERE bdate <= @date1 "
                                cmd.Parameters.AddWithValue("@date1", If(date1, ""))
                                con.Open()
                                a_out1 = cmd.ExecuteScalar()
                            Catch ex As Exception
                                a_out = 0
                            Finally
                                con.Close()
                            End Try
                        End Using
                        a_out = FormatCurrency(a_out1, 2)
                        total4 = CDbl(a_in - a_out)

                    ElseIf det = "4" Then

                        ' For mchek 4 the cost is built from component rows in drarador009, where
                        ' taa03 is the material, taa04 the component, taa06 its quantity and taa07
                        ' its unit.
                        strSQL101 = "select * from drarador009 where taa03 = @mat "

                        data_adapter101 = New SqlClient.SqlDataAdapter(strSQL101, CSUD)
                        data_adapter101.SelectCommand.Parameters.AddWithValue("@mat", If(matname, ""))
                        data_set101 = New DataSet
                        data_adapter101.Fill(data_set101)
                        kk101 = data_set101.Tables(0).Rows.Count - 1

                        mmed4 = 0
                        For i = 0 To kk101
                            data_row101 = data_set101.Tables(0).Rows(i)
                            appb = data_row101.Item("taa04")
                            sub11 = data_row101.Item("taa06")
                            unite11 = data_row101.Item("taa07")


                            query13 = "select * from treetable1 where mnumber = @mat or trem10 = @mat or trem11 = @mat"
                            Module5.data_adapter13 = New SqlClient.SqlDataAdapter(query13, Module1.CSUD)
                            Module5.data_adapter13.SelectCommand.Parameters.AddWithValue("@mat", If(appb, ""))
                            Module5.data_set13 = New DataSet
                            Module5.data_adapter13.Fill(Module5.data_set13)
                            Module5.kk13 = Module5.data_set13.Tables(0).Rows.Count - 1
                            ' A component that does not match exactly one treetable1 row adds
                            ' nothing to the cost.
                            If Module5.kk13 = 0 Then
                                data_row13 = Module5.data_set13.Tables(0).Rows(Module5.kk13)

                                sub1 = data_row13.Item("sub1")
                                sub2 = data_row13.Item("sub2")
                                unite22 = data_row13.Item("unite1")
                                unite33 = data_row13.Item("unite2")
                                unite44 = data_row13.Item("unite3")


                                appc = Get_t(data_row13.Item("mcom"), 3)
                                strSQL102 = "select top 1 * from " & appc & " where bdate <= @date1 order by bdate DESC,orderz DESC"

                                Module5.data_adapter102 = New SqlClient.SqlDataAdapter(strSQL102, Module1.CSUD)
                                Module5.data_adapter102.SelectCommand.Parameters.AddWithValue("@date1", If(date1, ""))
                                Module5.data_set102 = New DataSet
                                Module5.data_adapter102.Fill(Module5.data_set102)
                                Module5.kk102 = Module5.data_set102.Tables(0).Rows.Count - 1
                                If Module5.kk102 >= 0 Then


                                    data_row102 = Module5.data_set102.Tables(0).Rows(Module5.kk102)
                                    mmed22 = Module5.data_row102.Item("mmed")
                                    mmed22 = CDbl(mmed22.ToString(Module1.countn))

                                Else
                                    mmed22 = 0
                                End If
                                ' The component quantity is converted to the component's base
                                ' unit, using the component's own unit names and factors. If the
                                ' unit matches none of them, amm keeps the previous component's
                                ' value.
                                If unite11 = unite22 Then
                                    amm = sub11
                                ElseIf unite11 = unite33 Then
                                    amm = sub11 * sub1
                                ElseIf unite11 = unite44 Then
                                    amm = sub11 * sub2
                                End If

                                ' Each component's cost as of date1 is multiplied by its base
                                ' quantity. For example, cost 2 times 3 units of unite2 with sub1
                                ' 12 adds 72.
                                mmed4 = mmed4 + mmed22 * amm


                            End If


                        Next
                        ' A cost built from components reports no quantity on hand.
                        total4 = 0

                    ElseIf det = 5 Then

                        ' For mchek 5, both cost and quantity are 0.
                        mmed4 = 0
                        total4 = 0
                    End If
                End If
            ElseIf invo_kind = 1 Then
                ' invo_kind 1 reads every row up to date1 in ascending order. The last row gives
                ' the cost, and the loop sums a_in minus a_out into total4.
                strSQL101 = "select * from " & appa & " where bdate <= @date1 order by bdate,orderz"
                data_adapter101 = New SqlClient.SqlDataAdapter(strSQL101, CSUD)
                data_adapter101.SelectCommand.Parameters.AddWithValue("@date1", If(date1, ""))
                data_set101 = New DataSet
                data_adapter101.Fill(data_set101)
                kk101 = data_set101.Tables(0).Rows.Count - 1

                total4 = 0
                If kk101 >= 0 Then
                    data_row101 = data_set101.Tables(0).Rows(kk101)
                    mmed4 = Module5.data_row101.Item("mmed")
                    mmed4 = CDbl(mmed4.ToString(Module1.countn))
                    For i = 0 To kk101
                        data_row101 = data_set101.Tables(0).Rows(i)
                        total4 = total4 + Module5.data_row101.Item("a_in") - Module5.data_row101.Item("a_out")
                    Next
                Else
                    mmed4 = 0
                End If

            End If
            ' Both results are rounded to the Module1.countn format before mmed4 is returned.
            mmed4 = CDbl(mmed4.ToString(Module1.countn))
            total4 = CDbl(total4.ToString(Module1.countn))
            Return mmed4
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2564")
        End Try

    End Function
    ''' <summary>
    ''' Makes the call and discards any exception without a message. The Function always returns
    ''' Nothing.
    ''' </summary>
    Function Gf2()
        Try
            Vbv1(Get_EveryThing1)
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Writes one movement row, identified by serial, with the values computed in update_mat. Every
    ''' argument arrives as text through the implicit conversion to String and is sent as a string
    ''' parameter, which the server converts to each column's type.
    ''' </summary>
    Sub update_record7(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t10 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(Module1.CSUD)
        Try
            oCmd.Connection.Open()
            Dim update_record As String

            ' Parameter order: t1 c_amount, t2 mmed, t3 profit, t4 perprof, t5 lsel, t6 a_in, t7
            ' a_out, t8 mat9, and t10 is the serial used in the WHERE clause.
            update_record = "update " & table_name & " set  c_amount = @t1, mmed = @t2, profit = @t3, perprof = @t4, lsel = @t5 , a_in = @t6, a_out = @t7, mat9 = @t8 where serial = @t10"

            Dim cmd As New SqlClient.SqlCommand(update_record, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t1", If(t1, ""))
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            cmd.Parameters.AddWithValue("@t3", If(t3, ""))
            cmd.Parameters.AddWithValue("@t4", If(t4, ""))
            cmd.Parameters.AddWithValue("@t5", If(t5, ""))
            cmd.Parameters.AddWithValue("@t6", If(t6, ""))
            cmd.Parameters.AddWithValue("@t7", If(t7, ""))
            cmd.Parameters.AddWithValue("@t8", If(t8, ""))
            cmd.Parameters.AddWithValue("@t10", If(t10, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1265")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets mat11 on the single row whose serial equals t2; update_mat uses it to store the new
    ''' code for purchase returns.
    ''' </summary>
    Sub update_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(Module1.CSUD)

        Try
            oCmd.Connection.Open()
            Dim update_record As String

            update_record = "update " & table_name & " set  mat11 = @t1 where serial = @t2"

            Dim cmd As New SqlClient.SqlCommand(update_record, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t1", If(t1, ""))
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5027")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Takes a material's mcom, first refreshes its movement table through update_mat, then fills
    ''' the module's *_i fields. The fields are prices pro1 to pro6, discount and trem7; the latest
    ''' mmed; the balance of a_in minus a_out; the last purchase or opening price with its total
    ''' quantity; the last sale price with its total quantity; and the last sale price to account
    ''' costmname. Except for cost_plastp_i, a field whose query returns no rows keeps its value
    ''' from the previous call. An empty name sets all fields to 0.
    ''' </summary>
    Function mat_info(ByVal table_name As String, ByVal costmname As String)
        Try
            Dim kind1, kind2, kind3 As String
            If table_name <> "" Then
                ' update_mat runs first so that the mmed and balance read below reflect the
                ' recalculated rows.
                update_mat(table_name)
                Dim t_mat As String

                t_mat = Module1.Modify_table(table_name)
                t_mat = Module1.Modify_table(t_mat)
                t_mat = Module1.Modify_table(t_mat)

                ' Only mcom is matched here, while update_mat also accepts mnumber, trem10 and
                ' trem11. When several rows match, the last one supplies the prices.
                query200 = "select * from treetable1 where mcom = @mat"

                Module5.data_adapter200 = New SqlClient.SqlDataAdapter(query200, Module1.CSUD)
                Module5.data_adapter200.SelectCommand.Parameters.AddWithValue("@mat", table_name)
                Module5.data_set200 = New DataSet
                Module5.data_adapter200.Fill(Module5.data_set200)
                Module5.kk200 = Module5.data_set200.Tables(0).Rows.Count - 1

                If Module5.kk200 >= 0 Then
                    Module5.data_row200 = Module5.data_set200.Tables(0).Rows(Module5.kk200)
                    Module5.p1_i = Val(Module5.data_row200.Item("pro1"))
                    Module5.p2_i = Val(Module5.data_row200.Item("pro2"))
                    Module5.p3_i = Val(Module5.data_row200.Item("pro3"))
                    Module5.p4_i = Val(Module5.data_row200.Item("pro4"))
                    Module5.p5_i = Val(Module5.data_row200.Item("pro5"))
                    Module5.p6_i = Val(Module5.data_row200.Item("pro6"))
                    Module5.phs_i = Val(Module5.data_row200.Item("discount"))
                    Module5.php_i = Val(Module5.data_row200.Item("trem7"))

                End If
                Dim t_I, t_O As Decimal
                Dim i As Integer
                ' All rows in date order give the latest cost (last row) and the balance, which is
                ' the total of a_in minus the total of a_out.
                query201 = "select * from " & t_mat & " order by bdate,orderz"

                Module5.data_adapter201 = New SqlClient.SqlDataAdapter(query201, Module1.CSUD)
                Module5.data_set201 = New DataSet
                Module5.data_adapter201.Fill(Module5.data_set201)
                Module5.kk201 = Module5.data_set201.Tables(0).Rows.Count - 1

                If Module5.kk201 >= 0 Then
                    Module5.data_row201 = Module5.data_set201.Tables(0).Rows(Module5.kk201)
                    Module5.mmed_i = Module5.data_row201.Item("mmed")

                    t_I = 0
                    t_O = 0
                    Module5.jard_i = 0
                    For i = 0 To Module5.kk201
                        Module5.data_row201 = Module5.data_set201.Tables(0).Rows(i)
                        t_I = t_I + Module5.data_row201.Item("a_in")
                        t_O = t_O + Module5.data_row201.Item("a_out")
                        Module5.jard_i = t_I - t_O
                    Next
                End If
                kind1 = "شراء آجل"
                kind2 = "شراء نقدي"
                kind3 = "أول مدة"
                ' The kind values are constants joined into the SQL. Both purchase kinds and the
                ' opening-balance kind count towards the last purchase price and the incoming
                ' quantity.
                query202 = "select * from " & t_mat & " where bkind = " & "'" & kind1 & "'" & " or " & "bkind = " & "'" & kind2 & "'" & " or " & "bkind = " & "'" & kind3 & "'" & " order by bdate,orderz"

                Module5.data_adapter202 = New SqlClient.SqlDataAdapter(query202, Module1.CSUD)
                Module5.data_set202 = New DataSet
                Module5.data_adapter202.Fill(Module5.data_set202)
                Module5.kk202 = Module5.data_set202.Tables(0).Rows.Count - 1
                Dim total1, total2 As Decimal
                If Module5.kk202 >= 0 Then
                    Module5.data_row202 = Module5.data_set202.Tables(0).Rows(Module5.kk202)
                    Module5.plasts_i = Module5.data_row202.Item("ppu")
                    total1 = 0
                    For i = 0 To Module5.kk202
                        Module5.data_row202 = Module5.data_set202.Tables(0).Rows(i)
                        total1 = total1 + Module5.data_row202.Item("a_in")
                        Module5.kmsh_i = total1
                    Next
                End If
                kind1 = "مبيع آجل"
                kind2 = "مبيع نقدي"
                ' Both sale kinds give the last selling price and the total quantity sold from
                ' a_out.
                query203 = "select * from " & t_mat & " where bkind = " & "'" & kind1 & "'" & " or " & "bkind = " & "'" & kind2 & "'" & " order by bdate,orderz"

                Module5.data_adapter203 = New SqlClient.SqlDataAdapter(query203, Module1.CSUD)
                Module5.data_set203 = New DataSet
                Module5.data_adapter203.Fill(Module5.data_set203)
                Module5.kk203 = Module5.data_set203.Tables(0).Rows.Count - 1

                If Module5.kk203 >= 0 Then
                    Module5.data_row203 = Module5.data_set203.Tables(0).Rows(Module5.kk203)
                    Module5.plastp_i = Module5.data_row203.Item("ppu")
                    total2 = 0

                    For i = 0 To Module5.kk203
                        Module5.data_row203 = Module5.data_set203.Tables(0).Rows(i)
                        total2 = total2 + Module5.data_row203.Item("a_out")
                        Module5.kmmb_i = total2
                    Next
                End If
                ' cost_plastp_i alone is reset on each call, so it reads 0 whenever there is no
                ' sale to costmname.
                Module5.cost_plastp_i = 0
                If costmname <> "" Then
                    kind1 = "مبيع آجل"
                    kind2 = "مبيع نقدي"
                    ' AND binds tighter than OR, so the account filter applies to both sale kinds.
                    query204 = "select * from " & t_mat & " where acount = @cost and bkind = " & "'" & kind1 & "'" & " or " & "acount = @cost and bkind = " & "'" & kind2 & "'" & " order by bdate,orderz"

                    Module5.data_adapter204 = New SqlClient.SqlDataAdapter(query204, Module1.CSUD)
                    Module5.data_adapter204.SelectCommand.Parameters.AddWithValue("@cost", costmname)
                    Module5.data_set204 = New DataSet
                    Module5.data_adapter204.Fill(Module5.data_set204)
                    Module5.kk204 = Module5.data_set204.Tables(0).Rows.Count - 1

                    If Module5.kk204 >= 0 Then
                        Module5.data_row204 = Module5.data_set204.Tables(0).Rows(Module5.kk204)
                        Module5.cost_plastp_i = Module5.data_row204.Item("ppu")

                    End If
                End If

                ' Each nonzero value is formatted with Module1.count and converted back to a
                ' Decimal, which rounds it to that format's precision. Zero is left unchanged.
                If Module5.cost_plastp_i = 0 Then
                    Module5.cost_plastp_i = 0

                Else
                    Module5.cost_plastp_i = Format(Module5.cost_plastp_i, Module1.count)
                End If
                If Module5.kmmb_i = 0 Then
                    Module5.kmmb_i = 0

                Else
                    Module5.kmmb_i = Format(Module5.kmmb_i, Module1.count)
                End If
                If Module5.plastp_i = 0 Then
                    Module5.plastp_i = 0

                Else
                    Module5.plastp_i = Format(Module5.plastp_i, Module1.count)
                End If
                If Module5.kmsh_i = 0 Then
                    Module5.kmsh_i = 0

                Else
                    Module5.kmsh_i = Format(Module5.kmsh_i, Module1.count)
                End If
                If Module5.plasts_i = 0 Then
                    Module5.plasts_i = 0

                Else
                    Module5.plasts_i = Format(Module5.plasts_i, Module1.count)
                End If
                If Module5.mmed_i = 0 Then
                    Module5.mmed_i = 0

                Else
                    Module5.mmed_i = Format(Module5.mmed_i, Module1.count)
                End If
                If Module5.p1_i = 0 Then
                    Module5.p1_i = 0

                Else
                    Module5.p1_i = Format(Module5.p1_i, Module1.count)
                End If
                If Module5.p2_i = 0 Then
                    Module5.p2_i = 0

                Else
                    Module5.p2_i = Format(Module5.p2_i, Module1.count)
                End If
                If Module5.p3_i = 0 Then
                    Module5.p3_i = 0

                Else
                    Module5.p3_i = Format(Module5.p3_i, Module1.count)
                End If
                If Module5.p4_i = 0 Then
                    Module5.p4_i = 0

                Else
                    Module5.p4_i = Format(Module5.p4_i, Module1.count)
                End If
                If Module5.p5_i = 0 Then
                    Module5.p5_i = 0

                Else
                    Module5.p5_i = Format(Module5.p5_i, Module1.count)
                End If
                If Module5.p6_i = 0 Then
                    Module5.p6_i = 0

                Else
                    Module5.p6_i = Format(Module5.p6_i, Module1.count)
                End If
                If Module5.phs_i = 0 Then
                    Module5.phs_i = 0

                Else
                    Module5.phs_i = Format(Module5.phs_i, Module1.count)
                End If
                If Module5.php_i = 0 Then
                    Module5.php_i = 0

                Else
                    Module5.php_i = Format(Module5.php_i, Module1.count)
                End If
                If Module5.jard_i = 0 Then
                    Module5.jard_i = 0

                Else
                    Module5.jard_i = Format(Module5.jard_i, Module1.count)
                End If

            Else
                ' With no material name, every summary field is cleared so that nothing from a
                ' previous material is shown.
                Module5.cost_plastp_i = 0
                Module5.kmmb_i = 0
                Module5.plastp_i = 0
                Module5.kmsh_i = 0
                Module5.plasts_i = 0
                Module5.mmed_i = 0
                Module5.jard_i = 0

                Module5.p1_i = 0
                Module5.p2_i = 0
                Module5.p3_i = 0
                Module5.p4_i = 0
                Module5.p5_i = 0
                Module5.p6_i = 0
                Module5.phs_i = 0
                Module5.php_i = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1057")
        End Try

    End Function


    ''' <summary>
    ''' Turns a start date (mmd, mmm, mmy) and an end date (nmd, nmm, nmy) into text of the form
    ''' "&lt;years&gt; سنة &lt;months&gt; شهر &lt;days&gt; يوم". Month lengths are fixed, with
    ''' February always 29 days, and years count as 365 days. Any empty part returns an empty
    ''' string. Non-numeric parts throw to the caller, because the Function has no Try. The
    ''' module-level i and ymdnow are overwritten.
    ''' </summary>
    Function tr(ByVal mmd As String, ByVal mmm As String, ByVal mmy As String, ByVal nmd As String, ByVal nmm As String, ByVal nmy As String)
        Dim u1, u2, u3 As Integer
        Dim u14 As Integer
        If mmd <> "" And mmm <> "" And mmy <> "" And nmd <> "" And nmm <> "" And nmy <> "" Then
            ' u1 is the number of days left in the start year after the start day, taken from a
            ' 366-day calendar: it is 366 - mmd for January.
            If mmm = 1 Then
                u1 = 31 - mmd + 29 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31 + 30 + 31

            ElseIf mmm = 2 Then
                u1 = 29 - mmd + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31 + 30 + 31

            ElseIf mmm = 3 Then
                u1 = 31 - mmd + 30 + 31 + 30 + 31 + 31 + 30 + 31 + 30 + 31

            ElseIf mmm = 4 Then
                u1 = 30 - mmd + 31 + 30 + 31 + 31 + 30 + 31 + 30 + 31

            ElseIf mmm = 5 Then
                u1 = 31 - mmd + 30 + 31 + 31 + 30 + 31 + 30 + 31

            ElseIf mmm = 6 Then
                u1 = 30 - mmd + 31 + 31 + 30 + 31 + 30 + 31

            ElseIf mmm = 7 Then
                u1 = 31 - mmd + 31 + 30 + 31 + 30 + 31

            ElseIf mmm = 8 Then
                u1 = 31 - mmd + 30 + 31 + 30 + 31

            ElseIf mmm = 9 Then
                u1 = 30 - mmd + 31 + 30 + 31

            ElseIf mmm = 10 Then
                u1 = 31 - mmd + 30 + 31

            ElseIf mmm = 11 Then
                u1 = 30 - mmd + 31

            ElseIf mmm = 12 Then
                u1 = 31 - mmd

            End If
            ' u2 adds 365 days for each full year between the two dates. It is -365 when both
            ' dates fall in the same year, which cancels the overcount in u1 plus u3.
            u2 = (nmy - (mmy + 1)) * 365

            ' u3 is the day of the year of the end date, again with a 29-day February; March 5
            ' gives 65.
            If nmm = 1 Then
                u3 = nmd

            ElseIf nmm = 2 Then
                u3 = nmd + 31

            ElseIf nmm = 3 Then
                u3 = nmd + 29 + 31

            ElseIf nmm = 4 Then
                u3 = nmd + 31 + 29 + 31

            ElseIf nmm = 5 Then
                u3 = nmd + 30 + 31 + 29 + 31

            ElseIf nmm = 6 Then
                u3 = nmd + 31 + 30 + 31 + 29 + 31

            ElseIf nmm = 7 Then
                u3 = nmd + 30 + 31 + 30 + 31 + 29 + 31

            ElseIf nmm = 8 Then
                u3 = nmd + 31 + 30 + 31 + 30 + 31 + 29 + 31

            ElseIf nmm = 9 Then
                u3 = nmd + 31 + 31 + 30 + 31 + 30 + 31 + 29 + 31

            ElseIf nmm = 10 Then
                u3 = nmd + 30 + 31 + 31 + 30 + 31 + 30 + 31 + 29 + 31

            ElseIf nmm = 11 Then
                u3 = nmd + 31 + 30 + 31 + 31 + 30 + 31 + 30 + 31 + 29 + 31

            ElseIf nmm = 12 Then
                u3 = nmd + 30 + 31 + 30 + 31 + 31 + 30 + 31 + 30 + 31 + 29 + 31

            End If
            ' Example: 1 January 2020 to 1 January 2021 gives u1 365, u2 0 and u3 1, so u14 is
            ' 366. That becomes 1 year with 1 day left, which the final -1 turns into 0 days.
            u14 = u3 + u2 + u1
            Dim y1, m1 As Integer
            y1 = 0
            m1 = 0
            i = 0
            ' Whole years of 365 days are removed first, then months of 30 days. The loop stops
            ' once fewer than 30 days remain.
            Do
                If u14 > 365 Then
                    u14 = u14 - 365
                    y1 = y1 + 1

                ElseIf u14 > 30 Then
                    u14 = u14 - 30
                    m1 = m1 + 1

                Else
                    ' A remainder of exactly 30 matches no branch, so the loop runs until the
                    ' 1000-pass limit and reports 30 days before the final subtraction.
                    If u14 < 30 Then
                        Exit Do

                    End If
                End If
                i = i + 1
            Loop Until i > 1000
            ' The subtraction of 1 gives the same-year example 15 March to 20 April 2023 (u14 37)
            ' as 0 years, 1 month and 6 days.
            u14 = u14 - 1
            ymdnow = y1 & " سنة " & m1 & " شهر " & u14 & " يوم "
        Else
            ymdnow = ""
        End If

        Return ymdnow
    End Function
End Module
