' Holds a series of numbered one-off maintenance steps, tahdith182 through tahdith198, that change
' settings and data in a SQL Server database through the connection string CSUD. Each step is a
' Public Sub with no parameters. Most steps pass a table name, column names and values to helper
' routines, which mainly write to the basics, basics1, bill2, bill4 and treetable1 tables. Steps
' that read data fill a fresh DataSet through the module-level adapter, dataset, row and count
' variables (the ones suffixed 13, 4 and 21), so one step's query results are overwritten by the
' next step's. Some steps catch errors and show them in a message box, while others let exceptions
' reach their caller.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Module Module3
    ''' <summary>
    ''' Works in three phases: it recomputes three derived columns on every bill2 row whose bill31
    ''' is '1', writes fixed flag values into basics, then copies the name of the currency whose
    ''' csymbol is '1' into a set of basics and basics1 label columns. Example: ppu 2.5 and amo 4
    ''' give bill103 = 10; bill1 100 and bill3 30 give bill104 = 70; amo5 5 then gives bill105 = 75.
    ''' </summary>
    Public Sub tahdith182()
        ' The Double results of Val are converted to Decimal on assignment, so fractional amounts
        ' keep their decimal places.
        Dim tbema11, tbema12, tbema14 As Decimal
        Try
            ' bill31 is compared with the text '1', so the filter depends on how the column stores
            ' that value.
            strSQL13 = "select * from bill2 where bill31 = '1' order by bnumber"

            data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13,
                                                                    CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            ' kk13 holds the last row index, so an empty result gives -1 and the For loop body
            ' does not run.
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ' Val reads only the leading numeric part of the text, so a non-numeric ppu or amo
                ' counts as 0 and the product becomes 0.
                tbema11 = Val(data_row13.Item("ppu")) * Val(data_row13.Item("amo"))
                ' bill104 is bill1 minus bill3, and bill105 below adds amo5 to that difference, so
                ' bill105 always equals bill104 + amo5 for the rows written here.
                tbema12 = Val(data_row13.Item("bill1")) - Val(data_row13.Item("bill3"))
                tbema14 = tbema12 + Val(data_row13.Item("amo5"))
                ' Each row is written back by its serial, so each source row gets exactly one
                ' update with the three derived values.
                update_record49("bill2", "serial", data_row13.Item("serial"), "bill103", tbema11, "bill104", tbema12, "bill105", tbema14)


            Next

            ' These three flag writes run once, after the loop, and only if no exception was
            ' raised while updating bill2.
            update_record15("basics", "bas161", "1")
            update_record15("basics", "bas199", "1")
            update_record15("basics", "bas201", "0")


            ' The currency lookup is independent of the bill2 loop and reuses the same adapter and
            ' dataset variables, discarding the earlier results.
            strSQL13 = "select * from currency where csymbol = '1'"

            data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13,
                                                                 CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            ' If no currency has csymbol '1', none of the basics label columns below is touched.
            If kk13 >= 0 Then
                ' Uses the last returned row, so if several currencies match, the last one in the
                ' unordered result supplies both cname and unite.
                data_row13 = data_set13.Tables(0).Rows(kk13)
                update_record15("basics", "bas42", data_row13.Item("cname"))
                update_record15("basics", "bas159", data_row13.Item("unite"))
                update_record15("basics", "bas44", data_row13.Item("cname"))
                ' bas45 and bas47 are blanked instead of receiving the currency name; tahdith184
                ' later writes text labels into these same two columns.
                update_record15("basics", "bas45", "")
                update_record15("basics", "bas46", data_row13.Item("cname"))
                update_record15("basics", "bas47", "")
                update_record15("basics", "bas48", data_row13.Item("cname"))
                update_record15("basics", "bas49", data_row13.Item("cname"))
                update_record15("basics", "bas61", data_row13.Item("cname"))
                update_record15("basics", "bas189", data_row13.Item("cname"))

                ' The same currency name is also written into four basics1 columns, keeping them
                ' in step with the basics columns above.
                update_record15("basics1", "bas354", data_row13.Item("cname"))
                update_record15("basics1", "bas407", data_row13.Item("cname"))
                update_record15("basics1", "bas418", data_row13.Item("cname"))
                update_record15("basics1", "bas484", data_row13.Item("cname"))

            End If


        Catch ex As Exception
            ' An error is only shown to the user and is not rethrown, so writes that finished
            ' before the failure remain in the database.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4872")
        End Try
    End Sub
    ''' <summary>
    ''' For two specific acc_code values, deletes bill2 rows (bill31 = '1') that repeat the amo1
    ''' value of the previous row with the same bnumber. Example: bnumber 7 with amo1 values A, A, B
    ''' keeps the first A and the B and deletes the second A. For any other acc_code, nothing is
    ''' done.
    ''' </summary>
    Public Sub tahdith183()
        ' tbema10 and tbema12 are Strings, so amo1 values are compared as text; "1" and "1.0"
        ' count as different.
        Dim tbema10, tbema12 As String
        Dim br1, br21 As String

        Try
            If acc_code = "A10555" Or acc_code = "A10300" Then

                ' Ordering by bnumber and then amo1 places equal amo1 values next to each other
                ' within a bnumber group, which the single-pass comparison below relies on.
                strSQL13 = "select * from bill2 where bill31='1' order by bnumber,amo1"

                data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13,
                                                                    CSUD)
                data_set13 = New DataSet
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk13
                    data_row13 = data_set13.Tables(0).Rows(i)
                    ' The first row only seeds the trackers: br21 holds the current bnumber group
                    ' and tbema12 the last amo1 kept.
                    If i = 0 Then
                        br1 = data_row13.Item("bnumber")
                        br21 = br1
                        tbema10 = data_row13.Item("amo1")
                        tbema12 = tbema10


                    Else
                        br1 = data_row13.Item("bnumber")
                        ' A row in the same group is checked against the last kept amo1; a new
                        ' group resets the trackers instead.
                        If br21 = br1 Then
                            tbema10 = data_row13.Item("amo1")
                            If tbema12 = tbema10 Then
                                ' The delete goes to the database only, so the in-memory DataSet
                                ' keeps all its rows and the loop indices stay valid.
                                delet_record90("bill2", "serial", data_row13.Item("serial"))
                            ElseIf tbema12 <> tbema10 Then
                                ' A different amo1 becomes the new reference, so only repeats of
                                ' the immediately preceding value are removed.
                                tbema12 = tbema10
                            End If

                        ElseIf br21 <> br1 Then
                            ' On a new bnumber, the first row of the group is never deleted and
                            ' becomes the reference for the rows that follow.
                            br21 = br1
                            tbema10 = data_row13.Item("amo1")
                            tbema12 = tbema10


                        End If

                    End If

                Next

            End If



        Catch ex As Exception
            ' Rows deleted before an error stay deleted, because each delete is a separate call
            ' and nothing is rolled back.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4885")
        End Try

    End Sub
    ''' <summary>
    ''' Writes fixed settings and Arabic label text into basics and basics1, including bas45 and
    ''' bas47, which tahdith182 leaves blank.
    ''' </summary>
    Public Sub tahdith184()
        Try

            update_record15("basics", "bas45", "رمز المادة")
            update_record15("basics", "bas47", "اسم المادة")

            update_record15("basics", "bas166", "0")
            update_record15("basics", "bas174", "100")
            update_record15("basics", "bas180", "الرقم التسلسلي")

            update_record15("basics1", "bas664", "0")
            update_record15("basics1", "bas665", "اللون")
            update_record15("basics1", "bas666", "100")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4937")
        End Try
    End Sub
    ''' <summary>
    ''' Sets one basics flag to "0" and gives basics1 bas667 the same serial-number label text that
    ''' tahdith184 writes into bas180.
    ''' </summary>
    Public Sub tahdith185()
        Try

            update_record15("basics", "bas190", "0")

            update_record15("basics1", "bas667", "الرقم التسلسلي")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4940")
        End Try
    End Sub
    ''' <summary>
    ''' Writes four pairs into basics1: each even column from bas668 through bas674 gets "1", and
    ''' the next column gets a numbered field label (5 to 8).
    ''' </summary>
    Public Sub tahdith186()
        Try

            update_record15("basics1", "bas668", "1")
            update_record15("basics1", "bas669", "حقل 5")
            update_record15("basics1", "bas670", "1")
            update_record15("basics1", "bas671", "حقل 6")
            update_record15("basics1", "bas672", "1")
            update_record15("basics1", "bas673", "حقل 7")
            update_record15("basics1", "bas674", "1")
            update_record15("basics1", "bas675", "حقل 8")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4973")
        End Try
    End Sub
    ''' <summary>
    ''' Has no error handling, so any exception goes to the caller; the same applies to the steps
    ''' that follow, up to tahdith195.
    ''' </summary>
    Public Sub tahdith187()
        update_record15("basics", "bas191", "1")
    End Sub
    Public Sub tahdith188()
        ' Calls insert_table170 on the default instance of Form1, passing the table name bill2e.
        Form1.insert_table170("bill2e")
    End Sub
    ''' <summary>
    ''' Resets two basics1 settings to "0" and blanks bas631.
    ''' </summary>
    Public Sub tahdith189()
        update_record15("basics1", "bas618", "0")
        update_record15("basics1", "bas619", "0")
        update_record15("basics1", "bas631", "")
    End Sub
    ''' <summary>
    ''' Writes two numeric settings, then gives rsdis in basics and bas547 in basics1 the same text.
    ''' </summary>
    Public Sub tahdith190()
        update_record15("basics1", "bas479", "150")
        update_record15("basics1", "bas480", "250")
        update_record15("basics", "rsdis", "مشتريات  -0901")
        update_record15("basics1", "bas547", "مشتريات  -0901")
    End Sub
    ''' <summary>
    ''' Calls insert_table72 for basics2, then adds one basics2 row for each user in user_gaid. If
    ''' user_gaid is empty, kk13 is -1 and no rows are inserted.
    ''' </summary>
    Public Sub tahdith191()
        insert_table72("basics2")
        strSQL13 = "select * from user_gaid "
        data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13,
                                                             CSUD)
        data_set13 = New DataSet
        data_adapter13.Fill(data_set13)
        kk13 = data_set13.Tables(0).Rows.Count - 1
        If kk13 >= 0 Then
            For i As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ' Passes the user name and the same colour value twice, followed by empty strings
                ' for every remaining position; the number of arguments must match
                ' insert_record10's parameter list.
                insert_record10("basics2", data_row13.Item("uname"), "#6495ed", "#6495ed", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            Next
        End If


    End Sub
    ''' <summary>
    ''' Calls fixe_tabler34 on the twenty bill2 columns bill113 through bill132, then blanks the
    ''' same twenty columns. All twenty fixe_tabler34 calls run before any blanking, and an
    ''' exception stops the remaining calls.
    ''' </summary>
    Public Sub tahdith192()
        fixe_tabler34("bill2", "bill113")
        fixe_tabler34("bill2", "bill114")
        fixe_tabler34("bill2", "bill115")
        fixe_tabler34("bill2", "bill116")
        fixe_tabler34("bill2", "bill117")
        fixe_tabler34("bill2", "bill118")
        fixe_tabler34("bill2", "bill119")
        fixe_tabler34("bill2", "bill120")
        fixe_tabler34("bill2", "bill121")
        fixe_tabler34("bill2", "bill122")
        fixe_tabler34("bill2", "bill123")
        fixe_tabler34("bill2", "bill124")
        fixe_tabler34("bill2", "bill125")
        fixe_tabler34("bill2", "bill126")
        fixe_tabler34("bill2", "bill127")
        fixe_tabler34("bill2", "bill128")
        fixe_tabler34("bill2", "bill129")
        fixe_tabler34("bill2", "bill130")
        fixe_tabler34("bill2", "bill131")
        fixe_tabler34("bill2", "bill132")
        update_record15("bill2", "bill113", "")
        update_record15("bill2", "bill114", "")
        update_record15("bill2", "bill115", "")
        update_record15("bill2", "bill116", "")
        update_record15("bill2", "bill117", "")
        update_record15("bill2", "bill118", "")
        update_record15("bill2", "bill119", "")
        update_record15("bill2", "bill120", "")
        update_record15("bill2", "bill121", "")
        update_record15("bill2", "bill122", "")
        update_record15("bill2", "bill123", "")
        update_record15("bill2", "bill124", "")
        update_record15("bill2", "bill125", "")
        update_record15("bill2", "bill126", "")
        update_record15("bill2", "bill127", "")
        update_record15("bill2", "bill128", "")
        update_record15("bill2", "bill129", "")
        update_record15("bill2", "bill130", "")
        update_record15("bill2", "bill131", "")
        update_record15("bill2", "bill132", "")
    End Sub
    ''' <summary>
    ''' Calls insert_photo_r01 for eight names, drarador_ph01 through drarador_ph08, in numeric
    ''' order.
    ''' </summary>
    Public Sub tahdith193()
        insert_photo_r01("drarador_ph01")
        insert_photo_r01("drarador_ph02")
        insert_photo_r01("drarador_ph03")
        insert_photo_r01("drarador_ph04")
        insert_photo_r01("drarador_ph05")
        insert_photo_r01("drarador_ph06")
        insert_photo_r01("drarador_ph07")
        insert_photo_r01("drarador_ph08")
    End Sub
    ''' <summary>
    ''' Has an empty body; calling it has no effect.
    ''' </summary>
    Public Sub tahdith194()

    End Sub
    ''' <summary>
    ''' Calls Delete_column01 to remove photo1 from hamzaph before the two photo insert calls run.
    ''' </summary>
    Public Sub tahdith195()
        Delete_column01("hamzaph", "photo1")
        insert_photo2("hamzaph1")
        insert_photop1("hamzaphp1")
    End Sub
    ''' <summary>
    ''' Calls fixe_tabler29 on the 92 bill4 columns bill21 through bill112 and blanks them. It then
    ''' walks bill4 in bnumber and serial order, copying mnumber and mname of the matching
    ''' treetable1 item into amo1 and ppu1. Row by row, bill45 is set to "1" on the first row of
    ''' each bnumber and "0" on the rest. Example: rows (bnumber 5, serial 10), (5, 11) and (6, 12)
    ''' get bill45 values 1, 0 and 1.
    ''' </summary>
    Public Sub tahdith196()
        Dim tbema19, tbema20, tbema23, ftr1 As String
        Try

            fixe_tabler29("bill4", "bill21")
            fixe_tabler29("bill4", "bill22")
            fixe_tabler29("bill4", "bill23")
            fixe_tabler29("bill4", "bill24")
            fixe_tabler29("bill4", "bill25")
            fixe_tabler29("bill4", "bill26")
            fixe_tabler29("bill4", "bill27")
            fixe_tabler29("bill4", "bill28")
            fixe_tabler29("bill4", "bill29")
            fixe_tabler29("bill4", "bill30")
            fixe_tabler29("bill4", "bill31")
            fixe_tabler29("bill4", "bill32")
            fixe_tabler29("bill4", "bill33")
            fixe_tabler29("bill4", "bill34")
            fixe_tabler29("bill4", "bill35")
            fixe_tabler29("bill4", "bill36")
            fixe_tabler29("bill4", "bill37")
            fixe_tabler29("bill4", "bill38")
            fixe_tabler29("bill4", "bill39")
            fixe_tabler29("bill4", "bill40")
            fixe_tabler29("bill4", "bill41")
            fixe_tabler29("bill4", "bill42")
            fixe_tabler29("bill4", "bill43")
            fixe_tabler29("bill4", "bill44")
            fixe_tabler29("bill4", "bill45")
            fixe_tabler29("bill4", "bill46")
            fixe_tabler29("bill4", "bill47")
            fixe_tabler29("bill4", "bill48")
            fixe_tabler29("bill4", "bill49")
            fixe_tabler29("bill4", "bill50")
            fixe_tabler29("bill4", "bill51")
            fixe_tabler29("bill4", "bill52")
            fixe_tabler29("bill4", "bill53")
            fixe_tabler29("bill4", "bill54")
            fixe_tabler29("bill4", "bill55")
            fixe_tabler29("bill4", "bill56")
            fixe_tabler29("bill4", "bill57")
            fixe_tabler29("bill4", "bill58")
            fixe_tabler29("bill4", "bill59")
            fixe_tabler29("bill4", "bill60")
            fixe_tabler29("bill4", "bill61")
            fixe_tabler29("bill4", "bill62")
            fixe_tabler29("bill4", "bill63")
            fixe_tabler29("bill4", "bill64")
            fixe_tabler29("bill4", "bill65")
            fixe_tabler29("bill4", "bill66")
            fixe_tabler29("bill4", "bill67")
            fixe_tabler29("bill4", "bill68")
            fixe_tabler29("bill4", "bill69")
            fixe_tabler29("bill4", "bill70")
            fixe_tabler29("bill4", "bill71")
            fixe_tabler29("bill4", "bill72")
            fixe_tabler29("bill4", "bill73")
            fixe_tabler29("bill4", "bill74")
            fixe_tabler29("bill4", "bill75")
            fixe_tabler29("bill4", "bill76")
            fixe_tabler29("bill4", "bill77")
            fixe_tabler29("bill4", "bill78")
            fixe_tabler29("bill4", "bill79")
            fixe_tabler29("bill4", "bill80")
            fixe_tabler29("bill4", "bill81")
            fixe_tabler29("bill4", "bill82")
            fixe_tabler29("bill4", "bill83")
            fixe_tabler29("bill4", "bill84")
            fixe_tabler29("bill4", "bill85")
            fixe_tabler29("bill4", "bill86")
            fixe_tabler29("bill4", "bill87")
            fixe_tabler29("bill4", "bill88")
            fixe_tabler29("bill4", "bill89")
            fixe_tabler29("bill4", "bill90")
            fixe_tabler29("bill4", "bill91")
            fixe_tabler29("bill4", "bill92")
            fixe_tabler29("bill4", "bill93")
            fixe_tabler29("bill4", "bill94")
            fixe_tabler29("bill4", "bill95")
            fixe_tabler29("bill4", "bill96")
            fixe_tabler29("bill4", "bill97")
            fixe_tabler29("bill4", "bill98")
            fixe_tabler29("bill4", "bill99")
            fixe_tabler29("bill4", "bill100")
            fixe_tabler29("bill4", "bill101")
            fixe_tabler29("bill4", "bill102")
            fixe_tabler29("bill4", "bill103")
            fixe_tabler29("bill4", "bill104")
            fixe_tabler29("bill4", "bill105")
            fixe_tabler29("bill4", "bill106")
            fixe_tabler29("bill4", "bill107")
            fixe_tabler29("bill4", "bill108")
            fixe_tabler29("bill4", "bill109")
            fixe_tabler29("bill4", "bill110")
            fixe_tabler29("bill4", "bill111")
            fixe_tabler29("bill4", "bill112")

            ' The blanking starts only after all 92 fixe_tabler29 calls have finished without
            ' error.
            update_record15("bill4", "bill21", "")
            update_record15("bill4", "bill22", "")
            update_record15("bill4", "bill23", "")
            update_record15("bill4", "bill24", "")
            update_record15("bill4", "bill25", "")
            update_record15("bill4", "bill26", "")
            update_record15("bill4", "bill27", "")
            update_record15("bill4", "bill28", "")
            update_record15("bill4", "bill29", "")
            update_record15("bill4", "bill30", "")
            update_record15("bill4", "bill31", "")
            update_record15("bill4", "bill32", "")
            update_record15("bill4", "bill33", "")
            update_record15("bill4", "bill34", "")
            update_record15("bill4", "bill35", "")
            update_record15("bill4", "bill36", "")
            update_record15("bill4", "bill37", "")
            update_record15("bill4", "bill38", "")
            update_record15("bill4", "bill39", "")
            update_record15("bill4", "bill40", "")
            update_record15("bill4", "bill41", "")
            update_record15("bill4", "bill42", "")
            update_record15("bill4", "bill43", "")
            update_record15("bill4", "bill44", "")
            update_record15("bill4", "bill45", "")
            update_record15("bill4", "bill46", "")
            update_record15("bill4", "bill47", "")
            update_record15("bill4", "bill48", "")
            update_record15("bill4", "bill49", "")
            update_record15("bill4", "bill50", "")
            update_record15("bill4", "bill51", "")
            update_record15("bill4", "bill52", "")
            update_record15("bill4", "bill53", "")
            update_record15("bill4", "bill54", "")
            update_record15("bill4", "bill55", "")
            update_record15("bill4", "bill56", "")
            update_record15("bill4", "bill57", "")
            update_record15("bill4", "bill58", "")
            update_record15("bill4", "bill59", "")
            update_record15("bill4", "bill60", "")
            update_record15("bill4", "bill61", "")
            update_record15("bill4", "bill62", "")
            update_record15("bill4", "bill63", "")
            update_record15("bill4", "bill64", "")
            update_record15("bill4", "bill65", "")
            update_record15("bill4", "bill66", "")
            update_record15("bill4", "bill67", "")
            update_record15("bill4", "bill68", "")
            update_record15("bill4", "bill69", "")
            update_record15("bill4", "bill70", "")
            update_record15("bill4", "bill71", "")
            update_record15("bill4", "bill72", "")
            update_record15("bill4", "bill73", "")
            update_record15("bill4", "bill74", "")
            update_record15("bill4", "bill75", "")
            update_record15("bill4", "bill76", "")
            update_record15("bill4", "bill77", "")
            update_record15("bill4", "bill78", "")
            update_record15("bill4", "bill79", "")
            update_record15("bill4", "bill80", "")
            update_record15("bill4", "bill81", "")
            update_record15("bill4", "bill82", "")
            update_record15("bill4", "bill83", "")
            update_record15("bill4", "bill84", "")
            update_record15("bill4", "bill85", "")
            update_record15("bill4", "bill86", "")
            update_record15("bill4", "bill87", "")
            update_record15("bill4", "bill88", "")
            update_record15("bill4", "bill89", "")
            update_record15("bill4", "bill90", "")
            update_record15("bill4", "bill91", "")
            update_record15("bill4", "bill92", "")
            update_record15("bill4", "bill93", "")
            update_record15("bill4", "bill94", "")
            update_record15("bill4", "bill95", "")
            update_record15("bill4", "bill96", "")
            update_record15("bill4", "bill97", "")
            update_record15("bill4", "bill98", "")
            update_record15("bill4", "bill99", "")
            update_record15("bill4", "bill100", "")
            update_record15("bill4", "bill101", "")
            update_record15("bill4", "bill102", "")
            update_record15("bill4", "bill103", "")
            update_record15("bill4", "bill104", "")
            update_record15("bill4", "bill105", "")
            update_record15("bill4", "bill106", "")
            update_record15("bill4", "bill107", "")
            update_record15("bill4", "bill108", "")
            update_record15("bill4", "bill109", "")
            update_record15("bill4", "bill110", "")
            update_record15("bill4", "bill111", "")
            update_record15("bill4", "bill112", "")


            ' Ordering by bnumber makes rows of the same bill contiguous, which the first-row test
            ' below depends on; serial fixes the order within each bill.
            strSQL4 = "select * from bill4 order by bnumber,serial"

            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4,
                                                            CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i)


                ' Runs one parameterized lookup per bill4 row, matching mcom to the row's
                ' material, and only items with mchek = 1.
                strSQL21 = "select * from treetable1 where mcom = @mcom and mchek = 1 "

                data_adapter21 = New SqlClient.SqlDataAdapter(strSQL21,
                                                                   CSUD)
                ' ToString turns a DBNull material into an empty string, so the parameter always
                ' has a text value.
                data_adapter21.SelectCommand.Parameters.AddWithValue("@mcom", data_row4.Item("material").ToString())
                data_set21 = New DataSet
                data_adapter21.Fill(data_set21)
                kk21 = data_set21.Tables(0).Rows.Count - 1
                ' If no item matches, amo1 and ppu1 are written as blank strings; if several
                ' match, the last returned row is used.
                If kk21 >= 0 Then
                    data_row21 = data_set21.Tables(0).Rows(kk21)
                    tbema19 = data_row21.Item("mnumber")
                    tbema20 = data_row21.Item("mname")
                Else
                    tbema19 = ""
                    tbema20 = ""

                End If

                ' The very first row starts the first bnumber group, so it always gets bill45 =
                ' "1".
                If i = 0 Then
                    tbema23 = data_row4.Item("bnumber")
                    ftr1 = tbema23

                    update_record_3c("bill4", "amo1", tbema19, "ppu1", tbema20, "bill45", "1", "serial", data_row4.Item("serial"))

                Else
                    tbema23 = data_row4.Item("bnumber")
                    ' ftr1 tracks the bnumber of the group being processed; a change marks a new
                    ' group, whose first row gets "1" and becomes the new reference.
                    If ftr1 <> tbema23 Then

                        update_record_3c("bill4", "amo1", tbema19, "ppu1", tbema20, "bill45", "1", "serial", data_row4.Item("serial"))
                        ftr1 = tbema23

                    Else

                        ' Later rows of the same bnumber still receive the looked-up amo1 and
                        ' ppu1, but their bill45 is "0".
                        update_record_3c("bill4", "amo1", tbema19, "ppu1", tbema20, "bill45", "0", "serial", data_row4.Item("serial"))

                    End If

                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5273")
        End Try
    End Sub
    ''' <summary>
    ''' For each treetable1 row whose mchek is 1, 4 or 5, passes mcom through Modify_table three
    ''' times in a row and hands the result to ra_table together with "orderz" and "int". The outer
    ''' Try stops the loop at the first error, so rows after a failing one are not processed.
    ''' </summary>
    Public Sub tahdith197()
        Try


            strSQL13 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5"

            data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13,
                                                            CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)

                ' The three nested Modify_table calls run from the innermost outward, each taking
                ' the previous result as its input.
                ra_table(Modify_table(Modify_table(Modify_table(data_row13.Item("mcom")))), "orderz", "int")


            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5295")
        End Try
    End Sub
    ''' <summary>
    ''' Calls fixe_tabler36 on treetable1 columns trem71 through trem90 and fixe_tabler37 on trem91
    ''' through trem100, then blanks all thirty columns.
    ''' </summary>
    Public Sub tahdith198()
        Try
            fixe_tabler36("treetable1", "trem71")
            fixe_tabler36("treetable1", "trem72")
            fixe_tabler36("treetable1", "trem73")
            fixe_tabler36("treetable1", "trem74")
            fixe_tabler36("treetable1", "trem75")
            fixe_tabler36("treetable1", "trem76")
            fixe_tabler36("treetable1", "trem77")
            fixe_tabler36("treetable1", "trem78")
            fixe_tabler36("treetable1", "trem79")
            fixe_tabler36("treetable1", "trem80")
            fixe_tabler36("treetable1", "trem81")
            fixe_tabler36("treetable1", "trem82")
            fixe_tabler36("treetable1", "trem83")
            fixe_tabler36("treetable1", "trem84")
            fixe_tabler36("treetable1", "trem85")
            fixe_tabler36("treetable1", "trem86")
            fixe_tabler36("treetable1", "trem87")
            fixe_tabler36("treetable1", "trem88")
            fixe_tabler36("treetable1", "trem89")
            fixe_tabler36("treetable1", "trem90")
            ' The last ten columns, trem91 to trem100, go through fixe_tabler37 instead of
            ' fixe_tabler36.
            fixe_tabler37("treetable1", "trem91")
            fixe_tabler37("treetable1", "trem92")
            fixe_tabler37("treetable1", "trem93")
            fixe_tabler37("treetable1", "trem94")
            fixe_tabler37("treetable1", "trem95")
            fixe_tabler37("treetable1", "trem96")
            fixe_tabler37("treetable1", "trem97")
            fixe_tabler37("treetable1", "trem98")
            fixe_tabler37("treetable1", "trem99")
            fixe_tabler37("treetable1", "trem100")


            ' Any exception here is caught and discarded with no message, so a failure stops the
            ' remaining writes without telling the user.
            update_record15("treetable1", "trem71", "")
            update_record15("treetable1", "trem72", "")
            update_record15("treetable1", "trem73", "")
            update_record15("treetable1", "trem74", "")
            update_record15("treetable1", "trem75", "")
            update_record15("treetable1", "trem76", "")
            update_record15("treetable1", "trem77", "")
            update_record15("treetable1", "trem78", "")
            update_record15("treetable1", "trem79", "")
            update_record15("treetable1", "trem80", "")
            update_record15("treetable1", "trem81", "")
            update_record15("treetable1", "trem82", "")
            update_record15("treetable1", "trem83", "")
            update_record15("treetable1", "trem84", "")
            update_record15("treetable1", "trem85", "")
            update_record15("treetable1", "trem86", "")
            update_record15("treetable1", "trem87", "")
            update_record15("treetable1", "trem88", "")
            update_record15("treetable1", "trem89", "")
            update_record15("treetable1", "trem90", "")
            update_record15("treetable1", "trem91", "")
            update_record15("treetable1", "trem92", "")
            update_record15("treetable1", "trem93", "")
            update_record15("treetable1", "trem94", "")
            update_record15("treetable1", "trem95", "")
            update_record15("treetable1", "trem96", "")
            update_record15("treetable1", "trem97", "")
            update_record15("treetable1", "trem98", "")
            update_record15("treetable1", "trem99", "")
            update_record15("treetable1", "trem100", "")


        Catch ex As Exception
        End Try
    End Sub

End Module
