' Upgrade steps for the database behind the application, each a separate Sub that either calls
' column helpers such as ra_table and fixe_tabler29 or repairs and backfills rows in the bill,
' bill2, bond1, profit and treetable1 tables. The row steps share one pattern: load a result set
' into a DataSet through a SqlDataAdapter on the connection CSUD, walk it by index from 0 to
' Rows.Count - 1, and write each change back one row at a time through the update_record and
' delet_record helpers, usually keyed on serial. The numbered variables (strSQL4, data_set4, kk4,
' data_row4, cv and the like) are not declared in these Subs and are reused from step to step, so
' each step overwrites what another left in the same slot. Most steps catch their own exceptions
' and only show the message in a box titled with a per-step code, so the error is not passed on to
' the caller.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Management
Imports DevComponents.Replay
Imports AForge.Video.DirectShow
Imports System.Drawing.Printing


Partial Module Module3

    ''' <summary>
    ''' Calls ra_table for a list of profit columns, all with type varchar(600), then writes fixed
    ''' values into basics1 settings keys and finally bas173 in basics. All calls share one Try, so
    ''' the first exception skips every later call, including the final bas173 write.
    ''' </summary>
    Sub tahdith173()
        Try
            ra_table("profit", "bnumber", "varchar(600)")
            ra_table("profit", "acount", "varchar(600)")
            ra_table("profit", "bkind", "varchar(600)")
            ra_table("profit", "dedate", "varchar(600)")
            ra_table("profit", "declaration", "varchar(600)")
            ra_table("profit", "payway", "varchar(600)")
            ra_table("profit", "scubnum", "varchar(600)")
            ra_table("profit", "price", "varchar(600)")
            ra_table("profit", "discount", "varchar(600)")
            ra_table("profit", "transport", "varchar(600)")
            ra_table("profit", "pronet", "varchar(600)")
            ra_table("profit", "ppercent", "varchar(600)")
            ra_table("profit", "pro", "varchar(600)")
            ra_table("profit", "carde", "varchar(600)")
            ra_table("profit", "agent", "varchar(600)")
            ra_table("profit", "orderz", "varchar(600)")
            ra_table("profit", "pro1", "varchar(600)")
            ra_table("profit", "pro2", "varchar(600)")
            ra_table("profit", "pro3", "varchar(600)")
            ra_table("profit", "pro4", "varchar(600)")
            ra_table("profit", "pro5", "varchar(600)")
            ra_table("profit", "pro6", "varchar(600)")
            ra_table("profit", "pro7", "varchar(600)")
            ra_table("profit", "pro8", "varchar(600)")
            ra_table("profit", "pro9", "varchar(600)")
            ra_table("profit", "pro10", "varchar(600)")
            ' update_record15 takes a table, a key and a value. The settings come in two groups
            ' with the same values, and each key in the second group is the first group's key plus
            ' 84: 512 and 596 get 200, 514 and 598 get 500, 550 and 634 get the same Arabic text.
            update_record15("basics1", "bas512", "200")
            update_record15("basics1", "bas514", "500")
            update_record15("basics1", "bas532", "0")
            update_record15("basics1", "bas533", "150")
            update_record15("basics1", "bas550", "الرئيسي")
            update_record15("basics1", "bas551", "")
            update_record15("basics1", "bas596", "200")
            update_record15("basics1", "bas598", "500")
            update_record15("basics1", "bas616", "0")
            update_record15("basics1", "bas617", "150")
            update_record15("basics1", "bas634", "الرئيسي")
            update_record15("basics1", "bas635", "")
            update_record15("basics1", "bas647", "400")
            ' Written last and in the other table basics, so it is reached only when every call
            ' above succeeded.
            update_record15("basics", "bas173", "175")
        Catch ex As Exception
            ' The error is only shown; the changes made by the calls before the failing one are
            ' not undone here.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4738")
        End Try
    End Sub
    ''' <summary>
    ''' Probes lib_add with a full select. Any exception from that query, such as the table not
    ''' existing, sends control to insert_photo_r with the table name instead of to a message box.
    ''' </summary>
    Sub tahdith174()
        Try
            strSQL4 = "select * from lib_add"
            ' Fill opens and closes the connection itself, so no explicit Open or Close appears in
            ' these steps.
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
        Catch ex As Exception
            insert_photo_r("lib_add")
        End Try
        ' These four flag writes are outside the Try, so they run whether the probe succeeded or
        ' not, and an exception here reaches the caller rather than a message box.
        update_record15("basics1", "bas552", "1")
        update_record15("basics1", "bas636", "1")
        update_record15("basics1", "bas561", "1")
        update_record15("basics1", "bas645", "1")
    End Sub
    ''' <summary>
    ''' Deletes profit rows so that only the first row in sort order remains for each bnumber.
    ''' </summary>
    Sub tahdith175()
        Dim fi As String, ss As String
        Try
            ' The sort decides which row survives: within one bnumber, the row with the smallest
            ' pro4 comes first, and among equal pro4 values the one with the largest serial.
            ' Example: rows for bnumber 7 with (pro4 1, serial 20), (1, 15), (2, 30) are read in
            ' that order, so serial 20 is kept and 15 and 30 are deleted. If pro4 holds text, '10'
            ' sorts before '2'.
            strSQL4 = "select * from profit order by bnumber asc, pro4 asc, serial DESC "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' kk4 is the last row index, so an empty table gives -1 and the loop body never runs.
            For cv = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(cv)
                ' The first row only seeds ss with its bnumber and is never deleted.
                If cv = 0 Then
                    Dim er As String = data_row4("serial")
                    fi = data_row4("bnumber")
                    ss = fi
                Else
                    Dim er As String = data_row4("serial")
                    fi = data_row4("bnumber")
                    ' Comparing against the previous row alone finds every duplicate because the
                    ' sort puts equal bnumber values next to each other. Deleting inside the loop
                    ' does not disturb it, since the rows are read from the DataSet already filled
                    ' in memory.
                    If ss = fi Then
                        delet_record90("profit", "serial", data_row4("serial"))

                    End If
                    ' ss follows the row just read, whether or not it was deleted, so a run of
                    ' three equal numbers deletes the second and the third.
                    ss = fi
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4792")
        End Try
    End Sub
    ''' <summary>
    ''' Gives bill2 rows that have no payment way the cash defaults.
    ''' </summary>
    Sub tahdith176()
        Try
            ' Matches only empty strings; in SQL a NULL payway does not satisfy = '', so such rows
            ' are not selected.
            strSQL4 = "select * from bill2 where payway ='' "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For cv = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(cv)
                ' Four separate writes per row, keyed on serial: payway and bkind get fixed Arabic
                ' text, bill16 gets i2 and bill17 gets Cash. An exception partway through stops
                ' the loop, and rows not yet reached stay as they were.
                update_record48("bill2", "serial", data_row4("serial"), "payway", "نقدي")
                update_record48("bill2", "serial", data_row4("serial"), "bkind", "مبيع نقدي")
                update_record48("bill2", "serial", data_row4("serial"), "bill16", "i2")
                update_record48("bill2", "serial", data_row4("serial"), "bill17", "Cash")
            Next
        Catch ex As Exception
            ' One message covers the whole loop; rows updated before the failure keep their new
            ' values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4813")
        End Try
    End Sub
    ''' <summary>
    ''' Copies account details from treetable onto bond1 rows of one kind, matching bond1.acount
    ''' against treetable.acom.
    ''' </summary>
    Sub tahdith177()
        Try
            ' Only rows whose bkind equals the fixed Arabic text are read, in bnumber order.
            strSQL4 = "select * from bond1 where bkind = 'قيد' order by bnumber "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For cv = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(cv)
                ' A row is skipped when acount is empty or bon11 already holds a value, so a
                ' second run leaves rows filled on an earlier run alone. VB's And evaluates both
                ' sides, so both columns are read for every row.
                If data_row4("acount") <> "" And data_row4("bon11") = "" Then
                    strSQL5 = "select * from treetable where acom = @acom "
                    data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                    ' The account value is bound as a parameter, not joined into the SQL text.
                    data_adapter5.SelectCommand.Parameters.AddWithValue("@acom", data_row4("acount"))
                    data_set5 = New DataSet
                    data_adapter5.Fill(data_set5)
                    kk5 = data_set5.Tables(0).Rows.Count - 1
                    ' kk5 is -1 when no treetable row matches, and the bond1 row is left
                    ' unchanged. With several matches the last row returned is used, and because
                    ' the query has no ORDER BY, which row comes last depends on the server.
                    If kk5 >= 0 Then
                        data_row5 = data_set5.Tables(0).Rows(kk5)
                        ' trea11 goes to bon8, aname to bon10 and anumber to bon11. Filling bon11
                        ' is what makes the check above skip this row on later runs, unless
                        ' anumber is empty.
                        update_record48("bond1", "serial", data_row4("serial"), "bon8", data_row5("trea11"))
                        update_record48("bond1", "serial", data_row4("serial"), "bon10", data_row5("aname"))
                        update_record48("bond1", "serial", data_row4("serial"), "bon11", data_row5("anumber"))
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4814")
        End Try
    End Sub
    ''' <summary>
    ''' For each treetable1 row with mchek '1', looks up its unite2 and unite3 names in unites and
    ''' stores the matching uname1 values in trem28 and trem29.
    ''' </summary>
    Sub tahdith178()
        Dim nn As Integer, ou, su As String
        Dim r1, r2 As String
        Try
            strSQL2 = "select * from treetable1 where mchek ='1' order by mfraction "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For bb = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(bb)
                nn = data_row2("serial")
                ' Reset for every row, so a unit missing from unites is stored as an empty string
                ' rather than as the previous row's value.
                ou = ""
                su = ""
                r1 = data_row2("unite2")
                strSQL3 = "select * from unites where uname = @uname"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@uname", r1)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' With no match kk3 is -1 and ou stays empty; with several matches the last row
                ' returned wins.
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ou = data_row3("uname1")
                End If

                ' The same lookup for the second unit, rebuilding the slot 3 adapter and DataSet
                ' with r2 as the parameter.
                r2 = data_row2("unite3")
                strSQL3 = "select * from unites where uname = @uname"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@uname", r2)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    su = data_row3("uname1")
                End If
                ' Both values go in one update_record13 call keyed on serial, which was read into
                ' the Integer nn.
                update_record13("treetable1", "serial", nn, "trem28", ou, "trem29", su)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4828")
        End Try
    End Sub
    ''' <summary>
    ''' For each treetable1 row with mchek 1, 4 or 5, derives a table name from mcom and calls
    ''' ra_table on it for a fixed list of columns, all varchar(1200) except a_out and a_in, which
    ''' use decimal(18, 4).
    ''' </summary>
    Sub tahdith179()
        Dim d0 As String
        Try
            ' mchek is compared with numbers here but with the string '1' in tahdith178. The
            ' mfraction order only sets the order in which the tables are handled and the progress
            ' shown.
            strSQL300 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mfraction"
            data_adapter300 = New SqlDataAdapter(strSQL300, CSUD)
            data_set300 = New DataSet
            data_adapter300.Fill(data_set300)
            kk300 = data_set300.Tables(0).Rows.Count - 1
            For rr = 0 To kk300
                data_row300 = data_set300.Tables(0).Rows(rr)
                ' mcom goes through Modify_table three times in a row, and the result d0 is the
                ' table name passed to every ra_table call below.
                d0 = Modify_table(Modify_table(Modify_table(data_row300("mcom"))))
                ra_table(d0, "bnumber", "varchar(1200)")
                ra_table(d0, "acount", "varchar(1200)")
                ra_table(d0, "material", "varchar(1200)")
                ra_table(d0, "amo1", "varchar(1200)")
                ra_table(d0, "ppu1", "varchar(1200)")
                ra_table(d0, "sum1", "varchar(1200)")
                ra_table(d0, "amo2", "varchar(1200)")
                ra_table(d0, "ppu2", "varchar(1200)")
                ra_table(d0, "sum2", "varchar(1200)")
                ra_table(d0, "amo3", "varchar(1200)")
                ra_table(d0, "ppu3", "varchar(1200)")
                ra_table(d0, "sum3", "varchar(1200)")
                ra_table(d0, "amo4", "varchar(1200)")
                ra_table(d0, "ppu4", "varchar(1200)")
                ra_table(d0, "sum4", "varchar(1200)")
                ra_table(d0, "amo5", "varchar(1200)")
                ra_table(d0, "ppu5", "varchar(1200)")
                ra_table(d0, "sum5", "varchar(1200)")
                ra_table(d0, "amo6", "varchar(1200)")
                ra_table(d0, "ppu6", "varchar(1200)")
                ra_table(d0, "sum6", "varchar(1200)")
                ra_table(d0, "kind", "varchar(1200)")
                ra_table(d0, "a_out", "decimal(18, 4)")
                ra_table(d0, "a_in", "decimal(18, 4)")
                ra_table(d0, "ppu", "varchar(1200)")
                ra_table(d0, "s_house", "varchar(1200)")
                ra_table(d0, "discount", "varchar(1200)")
                ra_table(d0, "c_amount", "varchar(1200)")
                ra_table(d0, "bdate", "varchar(1200)")
                ra_table(d0, "payway", "varchar(1200)")
                ra_table(d0, "bkind", "varchar(1200)")
                ra_table(d0, "price", "varchar(1200)")
                ra_table(d0, "mmed", "varchar(1200)")
                ra_table(d0, "declaration", "varchar(1200)")
                ra_table(d0, "scubnum", "varchar(1200)")
                ra_table(d0, "fdiscount", "varchar(1200)")
                ra_table(d0, "diskind", "varchar(1200)")
                ra_table(d0, "msum", "varchar(1200)")
                ra_table(d0, "profit", "varchar(1200)")
                ra_table(d0, "transport", "varchar(1200)")
                ra_table(d0, "place", "varchar(1200)")
                ra_table(d0, "amo", "varchar(1200)")
                ra_table(d0, "unite", "varchar(1200)")
                ra_table(d0, "bname", "varchar(1200)")
                ra_table(d0, "brank", "varchar(1200)")
                ra_table(d0, "perprof", "varchar(1200)")
                ra_table(d0, "gprof", "varchar(1200)")
                ra_table(d0, "lpay", "varchar(1200)")
                ra_table(d0, "lsel", "varchar(1200)")
                ra_table(d0, "aco_bal", "varchar(1200)")
                ra_table(d0, "opp_aco", "varchar(1200)")
                ra_table(d0, "carde", "varchar(1200)")
                ra_table(d0, "v_end", "varchar(1200)")
                ra_table(d0, "orderz", "varchar(1200)")
                ra_table(d0, "mat1", "varchar(1200)")
                ra_table(d0, "mat2", "varchar(1200)")
                ra_table(d0, "mat3", "varchar(1200)")
                ra_table(d0, "mat4", "varchar(1200)")
                ra_table(d0, "mat5", "varchar(1200)")
                ra_table(d0, "mat6", "varchar(1200)")
                ra_table(d0, "mat7", "varchar(1200)")
                ra_table(d0, "mat8", "varchar(1200)")
                ra_table(d0, "mat9", "varchar(1200)")
                ra_table(d0, "mat10", "varchar(1200)")
                ra_table(d0, "mat11", "varchar(1200)")
                ra_table(d0, "mat12", "varchar(1200)")
                ra_table(d0, "mat13", "varchar(1200)")
                ra_table(d0, "mat14", "varchar(1200)")
                ra_table(d0, "mat15", "varchar(1200)")
                ra_table(d0, "mat16", "varchar(1200)")
                ra_table(d0, "mat17", "varchar(1200)")
                ra_table(d0, "mat18", "varchar(1200)")
                ra_table(d0, "mat19", "varchar(1200)")
                ra_table(d0, "mat20", "varchar(1200)")
                ' Sppr gets the current index and the last index, then ppr is copied to the
                ' progress bar. DoEvents lets the form repaint and handle input between rows of
                ' this long loop.
                Sppr(rr, kk300)
                Form1.ProgressBar1.Value = ppr : Windows.Forms.Application.DoEvents()
            Next
        Catch ex As Exception
            ' An exception ends the loop, so the tables of the rows after the failing one are not
            ' handled.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4846")
        End Try
    End Sub
    ''' <summary>
    ''' Calls fixe_tabler29 on bill columns bill21 through bill112, blanks every one of them, then
    ''' sets bill45 again as a flag for the first row of each bill number.
    ''' </summary>
    Sub tahdith180()
        Dim d0, d1 As String
        Try
            fixe_tabler29("bill", "bill21")
            fixe_tabler29("bill", "bill22")
            fixe_tabler29("bill", "bill23")
            fixe_tabler29("bill", "bill24")
            fixe_tabler29("bill", "bill25")
            fixe_tabler29("bill", "bill26")
            fixe_tabler29("bill", "bill27")
            fixe_tabler29("bill", "bill28")
            fixe_tabler29("bill", "bill29")
            fixe_tabler29("bill", "bill30")
            fixe_tabler29("bill", "bill31")
            fixe_tabler29("bill", "bill32")
            fixe_tabler29("bill", "bill33")
            fixe_tabler29("bill", "bill34")
            fixe_tabler29("bill", "bill35")
            fixe_tabler29("bill", "bill36")
            fixe_tabler29("bill", "bill37")
            fixe_tabler29("bill", "bill38")
            fixe_tabler29("bill", "bill39")
            fixe_tabler29("bill", "bill40")
            fixe_tabler29("bill", "bill41")
            fixe_tabler29("bill", "bill42")
            fixe_tabler29("bill", "bill43")
            fixe_tabler29("bill", "bill44")
            fixe_tabler29("bill", "bill45")
            fixe_tabler29("bill", "bill46")
            fixe_tabler29("bill", "bill47")
            fixe_tabler29("bill", "bill48")
            fixe_tabler29("bill", "bill49")
            fixe_tabler29("bill", "bill50")
            fixe_tabler29("bill", "bill51")
            fixe_tabler29("bill", "bill52")
            fixe_tabler29("bill", "bill53")
            fixe_tabler29("bill", "bill54")
            fixe_tabler29("bill", "bill55")
            fixe_tabler29("bill", "bill56")
            fixe_tabler29("bill", "bill57")
            fixe_tabler29("bill", "bill58")
            fixe_tabler29("bill", "bill59")
            fixe_tabler29("bill", "bill60")
            fixe_tabler29("bill", "bill61")
            fixe_tabler29("bill", "bill62")
            fixe_tabler29("bill", "bill63")
            fixe_tabler29("bill", "bill64")
            fixe_tabler29("bill", "bill65")
            fixe_tabler29("bill", "bill66")
            fixe_tabler29("bill", "bill67")
            fixe_tabler29("bill", "bill68")
            fixe_tabler29("bill", "bill69")
            fixe_tabler29("bill", "bill70")
            fixe_tabler29("bill", "bill71")
            fixe_tabler29("bill", "bill72")
            fixe_tabler29("bill", "bill73")
            fixe_tabler29("bill", "bill74")
            fixe_tabler29("bill", "bill75")
            fixe_tabler29("bill", "bill76")
            fixe_tabler29("bill", "bill77")
            fixe_tabler29("bill", "bill78")
            fixe_tabler29("bill", "bill79")
            fixe_tabler29("bill", "bill80")
            fixe_tabler29("bill", "bill81")
            fixe_tabler29("bill", "bill82")
            fixe_tabler29("bill", "bill83")
            fixe_tabler29("bill", "bill84")
            fixe_tabler29("bill", "bill85")
            fixe_tabler29("bill", "bill86")
            fixe_tabler29("bill", "bill87")
            fixe_tabler29("bill", "bill88")
            fixe_tabler29("bill", "bill89")
            fixe_tabler29("bill", "bill90")
            fixe_tabler29("bill", "bill91")
            fixe_tabler29("bill", "bill92")
            fixe_tabler29("bill", "bill93")
            fixe_tabler29("bill", "bill94")
            fixe_tabler29("bill", "bill95")
            fixe_tabler29("bill", "bill96")
            fixe_tabler29("bill", "bill97")
            fixe_tabler29("bill", "bill98")
            fixe_tabler29("bill", "bill99")
            fixe_tabler29("bill", "bill100")
            fixe_tabler29("bill", "bill101")
            fixe_tabler29("bill", "bill102")
            fixe_tabler29("bill", "bill103")
            fixe_tabler29("bill", "bill104")
            fixe_tabler29("bill", "bill105")
            fixe_tabler29("bill", "bill106")
            fixe_tabler29("bill", "bill107")
            fixe_tabler29("bill", "bill108")
            fixe_tabler29("bill", "bill109")
            fixe_tabler29("bill", "bill110")
            fixe_tabler29("bill", "bill111")
            fixe_tabler29("bill", "bill112")
            ' The blanking pass starts only after fixe_tabler29 has been called for all 92
            ' columns, and it empties bill45 too, which the loop below then fills again.
            update_record15("bill", "bill21", "")
            update_record15("bill", "bill22", "")
            update_record15("bill", "bill23", "")
            update_record15("bill", "bill24", "")
            update_record15("bill", "bill25", "")
            update_record15("bill", "bill26", "")
            update_record15("bill", "bill27", "")
            update_record15("bill", "bill28", "")
            update_record15("bill", "bill29", "")
            update_record15("bill", "bill30", "")
            update_record15("bill", "bill31", "")
            update_record15("bill", "bill32", "")
            update_record15("bill", "bill33", "")
            update_record15("bill", "bill34", "")
            update_record15("bill", "bill35", "")
            update_record15("bill", "bill36", "")
            update_record15("bill", "bill37", "")
            update_record15("bill", "bill38", "")
            update_record15("bill", "bill39", "")
            update_record15("bill", "bill40", "")
            update_record15("bill", "bill41", "")
            update_record15("bill", "bill42", "")
            update_record15("bill", "bill43", "")
            update_record15("bill", "bill44", "")
            update_record15("bill", "bill45", "")
            update_record15("bill", "bill46", "")
            update_record15("bill", "bill47", "")
            update_record15("bill", "bill48", "")
            update_record15("bill", "bill49", "")
            update_record15("bill", "bill50", "")
            update_record15("bill", "bill51", "")
            update_record15("bill", "bill52", "")
            update_record15("bill", "bill53", "")
            update_record15("bill", "bill54", "")
            update_record15("bill", "bill55", "")
            update_record15("bill", "bill56", "")
            update_record15("bill", "bill57", "")
            update_record15("bill", "bill58", "")
            update_record15("bill", "bill59", "")
            update_record15("bill", "bill60", "")
            update_record15("bill", "bill61", "")
            update_record15("bill", "bill62", "")
            update_record15("bill", "bill63", "")
            update_record15("bill", "bill64", "")
            update_record15("bill", "bill65", "")
            update_record15("bill", "bill66", "")
            update_record15("bill", "bill67", "")
            update_record15("bill", "bill68", "")
            update_record15("bill", "bill69", "")
            update_record15("bill", "bill70", "")
            update_record15("bill", "bill71", "")
            update_record15("bill", "bill72", "")
            update_record15("bill", "bill73", "")
            update_record15("bill", "bill74", "")
            update_record15("bill", "bill75", "")
            update_record15("bill", "bill76", "")
            update_record15("bill", "bill77", "")
            update_record15("bill", "bill78", "")
            update_record15("bill", "bill79", "")
            update_record15("bill", "bill80", "")
            update_record15("bill", "bill81", "")
            update_record15("bill", "bill82", "")
            update_record15("bill", "bill83", "")
            update_record15("bill", "bill84", "")
            update_record15("bill", "bill85", "")
            update_record15("bill", "bill86", "")
            update_record15("bill", "bill87", "")
            update_record15("bill", "bill88", "")
            update_record15("bill", "bill89", "")
            update_record15("bill", "bill90", "")
            update_record15("bill", "bill91", "")
            update_record15("bill", "bill92", "")
            update_record15("bill", "bill93", "")
            update_record15("bill", "bill94", "")
            update_record15("bill", "bill95", "")
            update_record15("bill", "bill96", "")
            update_record15("bill", "bill97", "")
            update_record15("bill", "bill98", "")
            update_record15("bill", "bill99", "")
            update_record15("bill", "bill100", "")
            update_record15("bill", "bill101", "")
            update_record15("bill", "bill102", "")
            update_record15("bill", "bill103", "")
            update_record15("bill", "bill104", "")
            update_record15("bill", "bill105", "")
            update_record15("bill", "bill106", "")
            update_record15("bill", "bill107", "")
            update_record15("bill", "bill108", "")
            update_record15("bill", "bill109", "")
            update_record15("bill", "bill110", "")
            update_record15("bill", "bill111", "")
            update_record15("bill", "bill112", "")
            ' Sorting by bnumber and then serial puts each bill's rows together with the lowest
            ' serial first.
            strSQL4 = "select * from bill order by bnumber,serial"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For cv = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(cv)
                ' Example: rows with bnumber 5, 5, 6 in that order get bill45 values 1, 0, 1; the
                ' first row of the result always gets 1.
                If cv = 0 Then
                    d0 = data_row4("bnumber")
                    ' update_record20 takes the column and value before the key column and key
                    ' value, the reverse of update_record48's argument order.
                    update_record20("bill", "bill45", "1", "serial", data_row4("serial"))
                    d1 = d0
                Else
                    d0 = data_row4("bnumber")
                    ' d1 holds the bnumber of the row that started the current group and changes
                    ' only when a new bnumber appears.
                    If d1 <> d0 Then
                        update_record20("bill", "bill45", "1", "serial", data_row4("serial"))
                        d1 = d0
                    Else
                        update_record20("bill", "bill45", "0", "serial", data_row4("serial"))

                    End If
                End If
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4858")
        End Try
    End Sub

    ''' <summary>
    ''' Sets trem62 to 1 on treetable1 rows with mchek 1, 4 or 5, then bill100 to 1 on every row of
    ''' bill and of bill2.
    ''' </summary>
    Sub tahdith181()
        Try
            strSQL13 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5"
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            ' Each row gets its own update_record20 call keyed on serial, so the number of calls
            ' grows with the table size.
            For i As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                update_record20("treetable1", "trem62", "1", "serial", data_row13("serial"))
            Next
            ' The three passes share one Try and the slot 13 variables, so an exception in an
            ' earlier pass skips the later ones.
            strSQL13 = "select * from bill"
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                update_record20("bill", "bill100", "1", "serial", data_row13("serial"))
            Next
            ' bill2 gets the same bill100 column and value as bill, with no filter on its rows.
            strSQL13 = "select * from bill2"
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                update_record20("bill2", "bill100", "1", "serial", data_row13("serial"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4862")
        End Try
    End Sub
End Module
