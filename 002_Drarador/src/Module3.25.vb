' Holds database maintenance routines. One creates a wide table of bill columns. The others read
' rows from history, bill2, profit, daily and the tables listed in treetable1 and treetable, turn
' Arabic sale-kind and price-level text into English labels and short codes, and write them back
' through the update_recordNN helpers, using each row's serial as the key. Cash sales always get
' code i2 and futures sales i1. Most routines reuse the same externally declared query variables
' (strSQL300, data_adapter300, data_set300, kk300, data_row300, rr), so they should run one after
' another and not from inside one another; each catches its own exceptions and shows them in a
' message box.
Partial Module Module3
    ''' <summary>
    ''' table_name is joined directly into the CREATE TABLE text, so it has to be a valid SQL Server
    ''' identifier. The new table gets an identity serial key that starts at 1 and steps by 1, plus
    ''' eighty varchar(1200) columns, bill01 to bill80.
    ''' </summary>
    Public Sub insert_table228(ByVal table_name As String)
        ' oCmd is declared outside this method and is replaced on every call. Only its Connection
        ' is used; c_comm sends the statement over that same connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim c_comm As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Columns bill01-bill03, bill23-bill33 and bill36-bill40 are NOT NULL, so any insert
            ' into the new table must supply them. Every other bill column accepts null.
            c_comm.CommandText =
       "create table " & table_name & "(serial int not null Identity (1,1) primary key, bill01 varchar (1200) not null,bill02 varchar (1200) not null,bill03 varchar (1200) not null,bill04 varchar (1200),bill05 varchar (1200),bill06 varchar (1200),bill07 varchar (1200),bill08 varchar (1200),bill09 varchar (1200),bill10 varchar (1200),bill11 varchar (1200),bill12 varchar (1200),bill13 varchar (1200),bill14 varchar (1200),bill15 varchar (1200),bill16 varchar (1200),bill17 varchar (1200),bill18 varchar (1200),bill19 varchar (1200),bill20 varchar (1200),bill21 varchar (1200),bill22 varchar (1200),bill23 varchar (1200) not null,bill24 varchar (1200) not null,bill25 varchar (1200) not null ,bill26 varchar (1200) not null,bill27 varchar (1200) not null ,bill28 varchar (1200) not null,bill29 varchar (1200) not null,bill30 varchar (1200) not null,bill31 varchar (1200) not null,bill32 varchar (1200) not null ,bill33 varchar (1200) not null ,bill34 varchar (1200),bill35 varchar (1200),bill36 varchar (1200) not null ,bill37 varchar (1200) not null,bill38 varchar (1200) not null ,bill39 varchar (1200) not null ,bill40 varchar (1200) not null ,bill41 varchar (1200),bill42 varchar (1200) , bill43 varchar (1200),bill44 varchar (1200),bill45 varchar (1200),bill46 varchar (1200),bill47 varchar (1200),bill48 varchar (1200),bill49 varchar (1200),bill50 varchar (1200),bill51 varchar (1200),bill52 varchar (1200),bill53 varchar (1200),bill54 varchar (1200),bill55 varchar (1200),bill56 varchar (1200),bill57 varchar (1200),bill58 varchar (1200),bill59 varchar (1200),bill60 varchar (1200),bill61 varchar (1200),bill62 varchar (1200),bill63 varchar (1200),bill64 varchar (1200),bill65 varchar (1200),bill66 varchar (1200),bill67 varchar (1200),bill68 varchar (1200),bill69 varchar (1200),bill70 varchar (1200),bill71 varchar (1200),bill72 varchar (1200),bill73 varchar (1200),bill74 varchar (1200),bill75 varchar (1200),bill76 varchar (1200),bill77 varchar (1200),bill78 varchar (1200),bill79 varchar (1200),bill80 varchar (1200))"

            ' If a table with this name already exists, or the statement fails for another reason,
            ' control goes to Catch and nothing is created.
            c_comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1979")
        Finally
            ' Close runs in Finally whether Open or ExecuteNonQuery failed. Calling Close on a
            ' SqlConnection that never opened does not throw.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Renames the two long sale-kind entries in history to their shorter kind text. It also sets
    ''' the English name1 and the i1/i2 kind_m code, and blanks hist01 and hist02.
    ''' </summary>
    Public Sub fixe_table_his()
        Try

            Dim g As String
            g = "فاتورة مبيع نقدي"
            Dim g2 As String
            g2 = "فاتورة مبيع آجل"

            ' Both kind texts are embedded as quoted literals. They contain no apostrophe, so the
            ' joined SQL stays well formed.
            strSQL300 = "select * from history where name = '" & g & "' or name = '" & g2 & "' "

            data_adapter300 = New SqlClient.SqlDataAdapter(strSQL300, CSUD)
            data_set300 = New DataSet()
            data_adapter300.Fill(data_set300)
            ' kk300 is the index of the last row. An empty result gives -1, and the loop body does
            ' not run.
            kk300 = data_set300.Tables(0).Rows.Count - 1

            For rr = 0 To kk300
                data_row300 = data_set300.Tables(0).Rows(rr)
                If data_row300.Item("name") = g Then
                    ' After the table name come column/value pairs: name takes the short kind,
                    ' name1 "Cash sales", kind_m "i2", and hist01 and hist02 become empty. The
                    ' last pair, serial and the row's serial, selects the record to change.
                    update_record25("history", "name", "مبيع نقدي", "name1", "Cash sales", "kind_m", "i2", "hist01", "", "hist02", "", "serial", data_row300.Item("serial"))
                ElseIf data_row300.Item("name") = g2 Then
                    ' This is the futures case, with the same pairs as above. name1 becomes
                    ' "Futures sales" and kind_m "i1".
                    update_record25("history", "name", "مبيع آجل", "name1", "Futures sales", "kind_m", "i1", "hist01", "", "hist02", "", "serial", data_row300.Item("serial"))
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2951")
        End Try

    End Sub

    ''' <summary>
    ''' Fills bill15-bill18 of every bill2 row with English text derived from bkind and ppu2. It
    ''' sets bill13 to 0 and copies bdate into bill14.
    ''' </summary>
    Public Sub fixe_table_bill()
        Try

            Dim aace, aace1, ajr, cash As String
            strSQL300 = "select * from bill2 order by bnumber"
            data_adapter300 = New SqlClient.SqlDataAdapter(strSQL300, CSUD)
            ' A new DataSet is created so that rows left in data_set300 by an earlier routine are
            ' not mixed into this pass.
            data_set300 = New DataSet()
            data_adapter300.Fill(data_set300)
            kk300 = data_set300.Tables(0).Rows.Count - 1

            For rr = 0 To kk300
                data_row300 = data_set300.Tables(0).Rows(rr)

                ' These values are reset for each row. A row whose bkind or ppu2 matches no branch
                ' then gets empty strings instead of the previous row's values.
                aace = ""
                aace1 = ""
                cash = ""
                ajr = ""
                If data_row300.Item("bkind") = "مبيع نقدي" Then
                    aace = "Cash sales"
                    aace1 = "i2"
                    cash = "Cash"
                ElseIf data_row300.Item("bkind") = "مبيع آجل" Then
                    aace = "Futures sales"
                    aace1 = "i1"
                    cash = "Futures"
                End If

                ' ppu2 holds an Arabic price-level name. The chain turns the ten recognised names
                ' into the English labels held in ajr, and any other value leaves ajr empty.
                If data_row300.Item("ppu2") = "جملة" Then
                    ajr = "Wholesale"
                ElseIf data_row300.Item("ppu2") = "1/2 جملة" Then
                    ajr = "Half wholesale"
                ElseIf data_row300.Item("ppu2") = "موزع" Then
                    ajr = "Distributor"
                ElseIf data_row300.Item("ppu2") = "تصدير" Then
                    ajr = "Export"
                ElseIf data_row300.Item("ppu2") = "مفرق" Then
                    ajr = "Retail"
                ElseIf data_row300.Item("ppu2") = "مستهلك" Then
                    ajr = "Customer"
                ElseIf data_row300.Item("ppu2") = "آخر بيع" Then
                    ajr = "Last sale"
                ElseIf data_row300.Item("ppu2") = "سعرآخر بيع للزبون" Then
                    ajr = "Last sale customer price"
                ElseIf data_row300.Item("ppu2") = "السعر الوسطي" Then
                    ajr = "Average price"
                ElseIf data_row300.Item("ppu2") = "آخر شراء" Then
                    ajr = "last Buy"
                End If

                ' bill15 gets the English kind, bill16 the i1/i2 code, bill17 Cash or Futures, and
                ' bill18 the price-level label. The trailing serial pair picks the bill2 row.
                update_record26("bill2", "bill13", 0, "bill14", data_row300.Item("bdate"), "bill15", aace, "bill16", aace1, "bill17", cash, "bill18", ajr, "serial", data_row300.Item("serial"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2951")
        End Try

    End Sub

    ''' <summary>
    ''' Tags each profit row with the English sale kind and its code, and copies dedate into pro3.
    ''' </summary>
    Public Sub fixe_table_prof()
        Try

            Dim aace, aace1 As String

            strSQL300 = "select * from profit order by bnumber"
            data_adapter300 = New SqlClient.SqlDataAdapter(strSQL300, CSUD)
            data_set300 = New DataSet()
            data_adapter300.Fill(data_set300)
            kk300 = data_set300.Tables(0).Rows.Count - 1
            For rr = 0 To kk300
                data_row300 = data_set300.Tables(0).Rows(rr)

                aace = ""
                aace1 = ""
                If data_row300.Item("bkind") = "مبيع نقدي" Then
                    aace = "Cash sales"
                    aace1 = "i2"
                ElseIf data_row300.Item("bkind") = "مبيع آجل" Then
                    aace = "Futures sales"
                    aace1 = "i1"
                End If
                ' Here the serial key pair comes first, before the data pairs: pro1 gets the
                ' English kind, pro2 the code and pro3 the row's dedate. If bkind matches neither
                ' kind, pro1 and pro2 are written as empty strings.
                update_record19("profit", "serial", data_row300.Item("serial"), "pro1", aace, "pro2", aace1, "pro3", data_row300.Item("dedate"))

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2956")
        End Try

    End Sub
    ''' <summary>
    ''' Handles daily entries whose bkind starts with a sale-kind text, in two passes: first
    ''' futures, then cash. For each entry it stores the English kind, the code, the text that
    ''' follows the kind, and dedate.
    ''' </summary>
    Public Sub fixe_table_daily()
        Try
            Dim aace, aace1, kaza As String
            Dim xz As Integer

            Dim g As String
            g = "مبيع آجل"
            ' LIKE with a trailing % matches every bkind that begins with the futures kind text,
            ' so entries with extra text after the kind are included, in orderz order.
            strSQL1 = "select * from daily where bkind like'" & g & "%' order by orderz"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)

            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            Dim jjj As Integer
            For jjj = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(jjj)
                aace = "Futures sales"
                aace1 = "i1"

                xz = data_row1.Item("serial")
                kaza = data_row1.Item("bkind")
                Dim k As Integer
                ' 8 is the length of the futures kind text searched for, so k is the length of
                ' whatever follows it. For example, a 12-character bkind gives k = 4, and
                ' Substring(8, 4) returns the last four characters.
                k = kaza.Length - 8
                Dim mna As String
                mna = kaza.Substring(8, k)
                ' daily6 and daily7 receive the English kind and the i1 code. daily8 gets the
                ' trimmed remainder after the prefix, and daily9 the row's dedate. xz, the serial,
                ' selects the row.
                update_record22("daily", "daily6", aace, "daily7", aace1, "daily8", mna.Trim, "daily9", data_row1.Item("dedate"), "serial", xz)

            Next

            ' The second pass repeats these steps for cash entries. It reuses data_set1, kk1 and
            ' jjj, which is safe only because the first loop has already finished.
            g = "مبيع نقدي"
            strSQL1 = "select * from daily where bkind like'" & g & "%' order by orderz"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)

            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For jjj = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows(jjj)
                aace = "Cash sales"
                aace1 = "i2"

                xz = data_row1.Item("serial")
                kaza = data_row1.Item("bkind")
                Dim k As Integer
                ' The cash kind text is 9 characters long, so both the offset and the length
                ' change to 9. A bkind equal to the prefix alone gives k = 0, and daily8 becomes
                ' empty.
                k = kaza.Length - 9
                Dim mna As String
                mna = kaza.Substring(9, k)
                update_record22("daily", "daily6", aace, "daily7", aace1, "daily8", mna.Trim, "daily9", data_row1.Item("dedate"), "serial", xz)

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2958")
        End Try

    End Sub

    ''' <summary>
    ''' For every treetable1 row with mchek 1, 4 or 5, opens the table it names and writes the
    ''' English kind, the code and Cash/Futures into mat10-mat12 of each cash or futures row.
    ''' </summary>
    Public Sub up_tre()
        Try
            Dim aace, aace1, aace2, kind1, kind2, kind11 As String

            ' Rows are visited in mfraction order. Each row's mcom value leads to one item table,
            ' which is processed below.
            strSQL300 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mfraction"
            data_adapter300 = New SqlClient.SqlDataAdapter(strSQL300, CSUD)
            data_set300 = New DataSet()
            data_adapter300.Fill(data_set300)
            kk300 = data_set300.Tables(0).Rows.Count - 1
            For rr = 0 To kk300
                ' This inner Try catches errors for a single table. The message is shown and the
                ' loop moves on to the next treetable1 row instead of stopping.
                Try
                    data_row300 = data_set300.Tables(0).Rows(rr)

                    ' The value returned by get_t for mcom and 3 is used as-is as the table name
                    ' in the FROM clause of the next query.
                    aace = get_t(data_row300.Item("mcom"), 3)

                    kind1 = "مبيع نقدي"
                    kind2 = "مبيع آجل"
                    strSQL12 = "select * from " & aace & " where bkind =" & "'" & kind1 & "'" & " or bkind =" & "'" & kind2 & "'"

                    data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)

                    data_set12 = New DataSet()
                    data_adapter12.Fill(data_set12)
                    kk12 = data_set12.Tables(0).Rows.Count - 1

                    For rr2 As Integer = 0 To kk12

                        data_row12 = data_set12.Tables(0).Rows(rr2)

                        ' aace1, aace2 and kind11 are not reset between rows. A returned row that
                        ' matched neither comparison would reuse the previous row's values.
                        If data_row12("bkind") = kind2 Then
                            aace1 = "Futures sales"
                            aace2 = "i1"
                            kind11 = "Futures"
                        ElseIf data_row12("bkind") = kind1 Then
                            aace1 = "Cash sales"
                            aace2 = "i2"
                            kind11 = "Cash"
                        End If
                        ' For this item table, mat10 gets the English kind, mat11 the i1/i2 code
                        ' and mat12 Cash or Futures. The serial pair selects the row.
                        update_record21(aace, "mat10", aace1, "mat11", aace2, "mat12", kind11, "serial", data_row12("serial"))


                    Next
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3085")
                End Try
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2954")
        End Try
    End Sub
    ''' <summary>
    ''' Writes fixed default values into basics1 columns bas378 to bas473, one call per column.
    ''' bas379, bas414, bas417 and bas444 are not written, and bas453 is written only under the
    ''' condition below.
    ''' </summary>
    Public Sub apd_bc()
        Try
            update_record15("basics1", "bas378", "1")
            update_record15("basics1", "bas380", "1")
            update_record15("basics1", "bas381", "0")
            update_record15("basics1", "bas382", "0")
            update_record15("basics1", "bas383", "0")
            update_record15("basics1", "bas384", "0")
            update_record15("basics1", "bas385", "0")
            update_record15("basics1", "bas386", "0")
            update_record15("basics1", "bas387", "1")
            update_record15("basics1", "bas388", "1")
            update_record15("basics1", "bas389", "0")
            update_record15("basics1", "bas390", "1")
            update_record15("basics1", "bas391", "0")
            update_record15("basics1", "bas392", "0")
            update_record15("basics1", "bas393", "0")
            update_record15("basics1", "bas394", "البيان")
            update_record15("basics1", "bas395", "القياس")
            update_record15("basics1", "bas396", "اللون")
            update_record15("basics1", "bas397", "0")
            update_record15("basics1", "bas398", "0")
            update_record15("basics1", "bas399", "0")
            update_record15("basics1", "bas400", "1")
            update_record15("basics1", "bas401", "1")
            update_record15("basics1", "bas402", "0")
            update_record15("basics1", "bas403", "0")
            update_record15("basics1", "bas404", "3")
            update_record15("basics1", "bas405", "مباشر")
            update_record15("basics1", "bas406", "نقدي")
            ' bas407, and later bas418, take the current value of bas42 rather than a literal.
            update_record15("basics1", "bas407", bas42)

            update_record15("basics1", "bas408", "")
            ' These account texts use the same pattern that up_trrr writes into trea13: a name,
            ' two spaces, a minus sign and a number.
            update_record15("basics1", "bas409", "ادخال هدايا  -908")
            update_record15("basics1", "bas410", "مرتجع مبيعات  -1002")
            update_record15("basics1", "bas411", "الحسم المكتسب  -903")
            update_record15("basics1", "bas412", "مصاريف نقل مبيعات  -1004")
            update_record15("basics1", "bas413", "الصندوق  -131")
            update_record15("basics1", "bas415", "")
            update_record15("basics1", "bas416", "")
            update_record15("basics1", "bas418", bas42)
            update_record15("basics1", "bas419", "")
            update_record15("basics1", "bas420", "فاتورة مرتجع مبيعات")
            update_record15("basics1", "bas421", "1")
            update_record15("basics1", "bas422", "1")
            update_record15("basics1", "bas423", "1")
            update_record15("basics1", "bas424", "1")
            update_record15("basics1", "bas425", "0")
            update_record15("basics1", "bas426", "1")
            update_record15("basics1", "bas427", "1")
            update_record15("basics1", "bas428", "1")
            update_record15("basics1", "bas429", "1")
            update_record15("basics1", "bas430", "0")
            update_record15("basics1", "bas431", "3")

            update_record15("basics1", "bas432", "0")
            update_record15("basics1", "bas433", "0")
            update_record15("basics1", "bas434", "100")
            update_record15("basics1", "bas435", "220")
            update_record15("basics1", "bas436", "150")
            update_record15("basics1", "bas437", "100")
            update_record15("basics1", "bas438", "100")
            update_record15("basics1", "bas439", "80")
            update_record15("basics1", "bas440", "60")
            update_record15("basics1", "bas441", "100")
            update_record15("basics1", "bas442", "90")
            update_record15("basics1", "bas443", "60")
            update_record15("basics1", "bas445", "100")
            update_record15("basics1", "bas446", "100")
            update_record15("basics1", "bas447", "90")
            update_record15("basics1", "bas448", "70")
            update_record15("basics1", "bas449", "80")
            update_record15("basics1", "bas450", "0")
            update_record15("basics1", "bas451", "0")
            update_record15("basics1", "bas452", "الرئيسي")

            strSQL2 = "select * from stores1 where sdef =1 order by snumber "

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)

            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 is 0 only when exactly one store has sdef = 1, and then its sname goes into
            ' bas453. With no default store, or several, bas453 is left unchanged.
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                update_record15("basics1", "bas453", data_row2("sname"))

            End If
            update_record15("basics1", "bas454", "1")
            update_record15("basics1", "bas455", "0")
            update_record15("basics1", "bas456", "0")
            update_record15("basics1", "bas457", "0")
            update_record15("basics1", "bas458", "1")
            update_record15("basics1", "bas459", "0")
            update_record15("basics1", "bas460", "0")
            update_record15("basics1", "bas461", "0")
            update_record15("basics1", "bas462", "0")
            update_record15("basics1", "bas463", "0")
            update_record15("basics1", "bas464", "0")
            update_record15("basics1", "bas465", "0")
            update_record15("basics1", "bas466", "0")
            update_record15("basics1", "bas467", "0")
            update_record15("basics1", "bas468", "0")
            update_record15("basics1", "bas469", "0")
            update_record15("basics1", "bas470", "0")
            update_record15("basics1", "bas471", "0")
            update_record15("basics1", "bas472", "0")
            update_record15("basics1", "bas473", "0")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1251")
        End Try
    End Sub
    ''' <summary>
    ''' Adds the carde column, typed varchar(MAX), through ra_table to the table derived from the
    ''' acom of each treetable row with cchek 0 or 1.
    ''' </summary>
    Public Sub up_acc_table()
        Try

            Dim tablenumber, ajd As String

            strSQL300 = "select * from treetable where cchek = 0 or cchek = 1 order by fraction"
            data_adapter300 = New SqlClient.SqlDataAdapter(strSQL300, CSUD)
            data_set300 = New DataSet()
            data_adapter300.Fill(data_set300)
            kk300 = data_set300.Tables(0).Rows.Count - 1
            For rr = 0 To kk300
                data_row300 = data_set300.Tables(0).Rows(rr)
                tablenumber = data_row300.Item("acom")

                ' Modify_table is applied three times in a row to the acom value. The result of
                ' the third call is the table name passed to ra_table.
                tablenumber = Modify_table(tablenumber)
                tablenumber = Modify_table(tablenumber)
                tablenumber = Modify_table(tablenumber)

                If tablenumber = "" Then
                    ajd = tablenumber
                End If

                ' Any error, for example on one table, ends the whole loop in Catch. Later rows
                ' are then not processed.
                ra_table(tablenumber, "carde", "varchar(MAX)")

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4298")
        End Try
    End Sub
    ''' <summary>
    ''' Works in two phases. First it rebuilds trea13 and turns the trea1 price-level text into a
    ''' digit for every treetable row with cchek 0 or 1. Then it copies the matching trea13 into
    ''' bill47 of each bill2 row.
    ''' </summary>
    Public Sub up_trrr()
        Try

            Dim tablenumber, name1, aa As String
            Dim mg As String
            strSQL300 = "select * from treetable where cchek = 0 or cchek = 1 order by fraction"
            data_adapter300 = New SqlClient.SqlDataAdapter(strSQL300, CSUD)
            data_set300 = New DataSet()
            data_adapter300.Fill(data_set300)
            kk300 = data_set300.Tables(0).Rows.Count - 1
            For rr = 0 To kk300
                data_row300 = data_set300.Tables(0).Rows(rr)
                tablenumber = data_row300.Item("anumber")

                ' trea13 is trea11, two spaces, a minus sign, then anumber. For example, trea11
                ' "Box" with anumber "131" gives "Box  -131".
                name1 = data_row300.Item("trea11") & "  -" & tablenumber

                update_record31("treetable", "trea13", name1, "serial", data_row300.Item("serial"))
                ' mg starts as the current trea1 text. The ten recognised names become the digits
                ' 0 to 9, and any other value is written back unchanged.
                mg = CStr(data_row300.Item("trea1"))
                If data_row300.Item("trea1") = "مستهلك" Then
                    mg = "0"
                ElseIf data_row300.Item("trea1") = "مفرق" Then
                    mg = "1"
                ElseIf data_row300.Item("trea1") = "تصدير" Then
                    mg = "2"
                ElseIf data_row300.Item("trea1") = "موزع" Then
                    mg = "3"
                ElseIf data_row300.Item("trea1") = "1/2جملة" Then
                    mg = "4"
                ElseIf data_row300.Item("trea1") = "جملة" Then
                    mg = "5"
                ElseIf data_row300.Item("trea1") = "آخر بيع" Then
                    mg = "6"
                ElseIf data_row300.Item("trea1") = "سعرآخر بيع للزبون" Then
                    mg = "7"
                ElseIf data_row300.Item("trea1") = "السعر الوسطي" Then
                    mg = "8"
                ElseIf data_row300.Item("trea1") = "آخر شراء" Then
                    mg = "9"
                End If
                update_record31("treetable", "trea1", mg, "serial", data_row300.Item("serial"))

            Next


            ' This phase depends on the first one: it copies the trea13 values just rebuilt above.
            ' Running it alone would copy whatever trea13 held before.
            strSQL300 = "select * from bill2 order by bnumber"
            data_adapter300 = New SqlClient.SqlDataAdapter(strSQL300, CSUD)
            data_set300 = New DataSet()
            data_adapter300.Fill(data_set300)
            kk300 = data_set300.Tables(0).Rows.Count - 1

            For rr = 0 To kk300
                data_row300 = data_set300.Tables(0).Rows(rr)

                aa = data_row300.Item("acount")
                If aa <> "" Then
                    ' Here the account value is bound through the @acom parameter instead of being
                    ' joined into the SQL text.
                    strSQL21 = "select * from treetable where acom = @acom "

                    data_adapter21 = New SqlClient.SqlDataAdapter(strSQL21, CSUD)
                    data_adapter21.SelectCommand.Parameters.AddWithValue("@acom", aa)
                    data_set21 = New DataSet()
                    data_adapter21.Fill(data_set21)
                    kk21 = data_set21.Tables(0).Rows.Count - 1
                    ' If several treetable rows share this acom, kk21 points at the last one
                    ' returned, and that row's trea13 is used. With no match, bill47 is left
                    ' unchanged.
                    If kk21 >= 0 Then
                        data_row21 = data_set21.Tables(0).Rows(kk21)
                        Dim str3 As String
                        str3 = data_row21.Item("trea13")
                        update_record31("bill2", "bill47", str3, "serial", data_row300.Item("serial"))

                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4201")
        End Try

    End Sub

End Module
