' Runs database update passes through CSUD with SqlClient adapters. Most routines load rows into a
' DataSet, get a table name by passing a stored column through Modify_table three times, and then
' update rows in that table by serial through the update_record helpers. The query strings,
' adapters, data sets, current rows and row counts are not declared inside these routines, so they
' are shared, and each new query replaces the previous one. tahdith157 reports progress by calling
' Sppr and then copying ppr into Form1.ProgressBar1. Where a Try block is present, an exception
' shows a message box and ends the routine, and updates already made are not undone there.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Data
Imports System.Math
Imports System.Drawing.Imaging
Imports System.Management
Partial Module Module3
    Public Sub tahdith157()
        Try
            Dim ii, i As Integer
            Dim icurrent As Integer

            Dim t, tt1 As String
            ' Loads the treetable1 rows whose mchek is 1, 4 or 5. Each row's mcom value resolves
            ' to a table name, and update_record15 gets an empty value for that table's fdiscount
            ' column. This runs before the bill2 pass below, so the values of "1" set there come
            ' after it.
            strSQL13 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5"
            data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            ' kk13 is the last row index. With no rows it is -1, so the loop body does not run;
            ' the same holds for kk1 and kk14 below.
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For ii = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(ii)
                t = Modify_table(Modify_table(Modify_table(data_row13.Item("mcom"))))
                update_record15(t, "fdiscount", "")
            Next
            ' First pass: each bill2 row with bill31 = '1' names a table through its material
            ' column, and that table's rows for the bill are looked up.
            strSQL1 = "select * from bill2 where bill31 = '1' " 'استرجاع الاضافة 
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For icurrent = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(icurrent)
                tt1 = Modify_table(data_row1.Item("material"))
                tt1 = Modify_table(tt1)
                tt1 = Modify_table(tt1)
                ' If the resolved name is empty, the query is skipped, because a statement with no
                ' table name would fail and end the whole routine.
                If tt1 <> "" Then
                    ' SQL binds AND tighter than OR, so the condition reads (bnumber = n AND mat11
                    ' = 'i1') OR the same for 'i2' OR the same for 'i18'. Val turns the bill
                    ' number into a number before it is quoted. For example, "0045" becomes 45, so
                    ' the text compared is '45'.
                    strSQL14 = "select * from " & tt1 & " where bnumber = '" & Val(data_row1.Item("bnumber")) & "' and mat11 ='i1' or bnumber = '" & Val(data_row1.Item("bnumber")) & "' and mat11 ='i2' or bnumber = '" & Val(data_row1.Item("bnumber")) & "' and mat11 ='i18'"
                    data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                    data_set14 = New DataSet()
                    data_adapter14.Fill(data_set14)
                    kk14 = data_set14.Tables(0).Rows.Count - 1
                    For i = 0 To kk14
                        data_row14 = data_set14.Tables(0).Rows(i)
                        ' One update_record16 call per matched row, keyed on serial, passing
                        ' fdiscount and "1".
                        update_record16(tt1, "serial", data_row14.Item("serial"), "fdiscount", "1")
                    Next
                End If
                ' Sppr receives the current and last indexes, and ppr is read only after it
                ' returns, so the call must stay before the assignment to the bar.
                Sppr(icurrent, kk1)
                Form1.ProgressBar1.Value = ppr
            Next

            ' Second pass: bill31 = '1' and bill45 = '1', so these rows are a subset of the first
            ' pass. icurrent starts again at 0, so the progress bar starts over.
            strSQL1 = "select * from bill2 where bill31 = '1' and bill45='1'" 'استرجاع الاضافة 
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For icurrent = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(icurrent)
                ' The five columns bill23, bill24, m_center, opp_aco and m_discount are each
                ' resolved to a table in the same way. Matches there use acunt7 in place of mat11,
                ' and matched rows get "1" in acunt15. tt1 and t are only holders for the current
                ' name.
                tt1 = Modify_table(data_row1.Item("bill23"))
                tt1 = Modify_table(tt1)
                tt1 = Modify_table(tt1)
                If tt1 <> "" Then
                    strSQL14 = "select * from " & tt1 & " where bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i1' or bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i2' or bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i18' "
                    data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                    data_set14 = New DataSet()
                    data_adapter14.Fill(data_set14)
                    kk14 = data_set14.Tables(0).Rows.Count - 1
                    For i = 0 To kk14
                        data_row14 = data_set14.Tables(0).Rows(i)
                        update_record16(tt1, "serial", data_row14.Item("serial"), "acunt15", "1")
                    Next
                End If
                t = Modify_table(data_row1.Item("bill24"))
                t = Modify_table(t)
                t = Modify_table(t)
                If t <> "" Then
                    strSQL14 = "select * from " & t & " where bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i1' or bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i2' or bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i18' "
                    data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                    data_set14 = New DataSet()
                    data_adapter14.Fill(data_set14)
                    kk14 = data_set14.Tables(0).Rows.Count - 1
                    For i = 0 To kk14
                        data_row14 = data_set14.Tables(0).Rows(i)
                        update_record16(t, "serial", data_row14.Item("serial"), "acunt15", "1")
                    Next
                End If
                t = Modify_table(data_row1.Item("m_center"))
                t = Modify_table(t)
                t = Modify_table(t)
                If t <> "" Then
                    strSQL14 = "select * from " & t & " where bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i1' or bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i2' or bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i18' "
                    data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                    data_set14 = New DataSet()
                    data_adapter14.Fill(data_set14)
                    kk14 = data_set14.Tables(0).Rows.Count - 1
                    For i = 0 To kk14
                        data_row14 = data_set14.Tables(0).Rows(i)
                        update_record16(t, "serial", data_row14.Item("serial"), "acunt15", "1")
                    Next
                End If
                t = Modify_table(data_row1.Item("opp_aco"))
                t = Modify_table(t)
                t = Modify_table(t)
                If t <> "" Then
                    strSQL14 = "select * from " & t & " where bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i1' or bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i2' or bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i18' "
                    data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                    data_set14 = New DataSet()
                    data_adapter14.Fill(data_set14)
                    kk14 = data_set14.Tables(0).Rows.Count - 1
                    For i = 0 To kk14
                        data_row14 = data_set14.Tables(0).Rows(i)
                        update_record16(t, "serial", data_row14.Item("serial"), "acunt15", "1")
                    Next
                End If
                t = Modify_table(data_row1.Item("m_discount"))
                t = Modify_table(t)
                t = Modify_table(t)
                If t <> "" Then
                    strSQL14 = "select * from " & t & " where bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i1' or bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i2' or bnumber = '" & Val(data_row1.Item("bnumber")) & "' and acunt7 = 'i18' "
                    data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                    data_set14 = New DataSet()
                    data_adapter14.Fill(data_set14)
                    kk14 = data_set14.Tables(0).Rows.Count - 1
                    For i = 0 To kk14
                        data_row14 = data_set14.Tables(0).Rows(i)
                        update_record16(t, "serial", data_row14.Item("serial"), "acunt15", "1")
                    Next
                End If

                ' daily is a fixed table name, so it is queried for every bill even when all five
                ' names above were empty. There, the bill number sits in daily8, the code in
                ' daily7, and the value "1" goes to daily13.
                strSQL14 = "select * from daily where daily8 = '" & Val(data_row1.Item("bnumber")) & "' and daily7 = 'i1' or daily8 = '" & Val(data_row1.Item("bnumber")) & "' and daily7 = 'i2' or daily8 = '" & Val(data_row1.Item("bnumber")) & "' and daily7 = 'i18'"
                data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                data_set14 = New DataSet()
                data_adapter14.Fill(data_set14)
                kk14 = data_set14.Tables(0).Rows.Count - 1
                For i = 0 To kk14
                    data_row14 = data_set14.Tables(0).Rows(i)
                    update_record16("daily", "serial", data_row14.Item("serial"), "daily13", "1")
                Next

                ' profit is also fixed. It matches on bnumber with the code in pro2 and takes "1"
                ' in pro7. The same i1, i2, i18 grouping applies as above.
                strSQL14 = "select * from profit where bnumber = '" & Val(data_row1.Item("bnumber")) & "' and pro2 = 'i1' or bnumber = '" & Val(data_row1.Item("bnumber")) & "' and pro2 = 'i2' or bnumber = '" & Val(data_row1.Item("bnumber")) & "' and pro2 = 'i18'"
                data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                data_set14 = New DataSet()
                data_adapter14.Fill(data_set14)
                kk14 = data_set14.Tables(0).Rows.Count - 1
                For i = 0 To kk14
                    data_row14 = data_set14.Tables(0).Rows(i)
                    update_record16("profit", "serial", data_row14.Item("serial"), "pro7", "1")
                Next
                Sppr(icurrent, kk1)
                Form1.ProgressBar1.Value = ppr
            Next

        Catch ex As Exception
            ' The caption carries a code so the message can be traced to this routine. Once the
            ' box closes, the remaining bills are skipped.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4492")
        End Try
    End Sub
    Public Sub tahdith158()
        Try
            Dim ii, i As Integer
            Dim t As String
            ' Loads treetable rows whose cchek is '0' or '1'. Each row's acom value is resolved to
            ' an account table name with Modify_table applied three times.
            strSQL13 = "select * from treetable where cchek = '0' or cchek = '1' "
            data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For ii = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(ii)
                t = Modify_table(data_row13.Item("acom"))
                t = Modify_table(t)
                t = Modify_table(t)
                ' Rows whose acom column gives no table name are skipped, so an empty name does not
                ' reach the query and stop the rest of the accounts and the bond3 updates.
                If t <> "" Then
                    ' Only rows whose bkind equals the quoted Arabic literal are selected. The
                    ' match is on exact text, so stored values must be written identically.
                    strSQL14 = "select * from " + t + " where bkind = 'دفع' "
                    data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                    data_set14 = New DataSet()
                    data_adapter14.Fill(data_set14)
                    kk14 = data_set14.Tables(0).Rows.Count - 1

                    For i = 0 To kk14
                        data_row14 = data_set14.Tables(0).Rows(i)
                        ' update_record19 is keyed on serial and receives three column and value
                        ' pairs. acunt11 and acunt13 get one Arabic and one English value, and
                        ' acunt7 gets "k4".
                        update_record19(t, "serial", data_row14.Item("serial"), "acunt11", "الرئيسي", "acunt13", "Main", "acunt7", "k4")

                    Next
                End If

            Next

            ' bond3 gets the same Arabic and English pair in bon13 and bon14. These calls sit
            ' inside the Try after the loop, so an exception in any account table prevents them.
            update_record15("bond3", "bon13", "الرئيسي")
            update_record15("bond3", "bon14", "Main")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4291")
        End Try
    End Sub
    ''' <summary>
    ''' Single update_record15 call with no Try block, so anything it throws reaches the caller.
    ''' </summary>
    Public Sub tahdith159()
        '*********** إعادة مدة استلام الكلمة السرية ************
        update_record15("basics1", "bas417", "0")
    End Sub
    Public Sub tahdith160()
        Try
            Dim ii As Integer
            ' Loads drarador022 rows with taa21 = '2'.
            strSQL13 = "select * from drarador022 where taa21 = '2' "
            data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For ii = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(ii)
                ' For each row, update_record46 is keyed on serial and passes the row's taa18
                ' value for taa25 and an empty value for taa18. The taa18 value comes from the
                ' DataSet loaded before any update, so clearing taa18 in earlier rows does not
                ' change what is copied.
                update_record46("drarador022", "serial", data_row13.Item("serial"), "taa25", data_row13.Item("taa18"), "taa18", "")
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4291")
        End Try
    End Sub
    Public Sub tahdith161()
        ' fixe_tabler30 is called for each of the 40 columns taa101 to taa140 of drarador012. All
        ' these calls come before the update_record15 calls below.
        fixe_tabler30("drarador012", "taa101")
        fixe_tabler30("drarador012", "taa102")
        fixe_tabler30("drarador012", "taa103")
        fixe_tabler30("drarador012", "taa104")
        fixe_tabler30("drarador012", "taa105")
        fixe_tabler30("drarador012", "taa106")
        fixe_tabler30("drarador012", "taa107")
        fixe_tabler30("drarador012", "taa108")
        fixe_tabler30("drarador012", "taa109")
        fixe_tabler30("drarador012", "taa110")

        fixe_tabler30("drarador012", "taa111")
        fixe_tabler30("drarador012", "taa112")
        fixe_tabler30("drarador012", "taa113")
        fixe_tabler30("drarador012", "taa114")
        fixe_tabler30("drarador012", "taa115")
        fixe_tabler30("drarador012", "taa116")
        fixe_tabler30("drarador012", "taa117")
        fixe_tabler30("drarador012", "taa118")
        fixe_tabler30("drarador012", "taa119")
        fixe_tabler30("drarador012", "taa120")
        fixe_tabler30("drarador012", "taa121")
        fixe_tabler30("drarador012", "taa122")
        fixe_tabler30("drarador012", "taa123")
        fixe_tabler30("drarador012", "taa124")
        fixe_tabler30("drarador012", "taa125")
        fixe_tabler30("drarador012", "taa126")
        fixe_tabler30("drarador012", "taa127")
        fixe_tabler30("drarador012", "taa128")
        fixe_tabler30("drarador012", "taa129")
        fixe_tabler30("drarador012", "taa130")
        fixe_tabler30("drarador012", "taa131")
        fixe_tabler30("drarador012", "taa132")
        fixe_tabler30("drarador012", "taa133")
        fixe_tabler30("drarador012", "taa134")
        fixe_tabler30("drarador012", "taa135")
        fixe_tabler30("drarador012", "taa136")
        fixe_tabler30("drarador012", "taa137")
        fixe_tabler30("drarador012", "taa138")
        fixe_tabler30("drarador012", "taa139")
        fixe_tabler30("drarador012", "taa140")

        ' After fixe_tabler30 has run for every column, update_record15 gets an empty value for
        ' the same 40 columns. There is no Try block, so an exception stops the list at that
        ' column and passes to the caller.
        update_record15("drarador012", "taa101", "")
        update_record15("drarador012", "taa102", "")
        update_record15("drarador012", "taa103", "")
        update_record15("drarador012", "taa104", "")
        update_record15("drarador012", "taa105", "")
        update_record15("drarador012", "taa106", "")
        update_record15("drarador012", "taa107", "")
        update_record15("drarador012", "taa108", "")
        update_record15("drarador012", "taa109", "")
        update_record15("drarador012", "taa110", "")
        update_record15("drarador012", "taa111", "")
        update_record15("drarador012", "taa112", "")
        update_record15("drarador012", "taa113", "")
        update_record15("drarador012", "taa114", "")
        update_record15("drarador012", "taa115", "")
        update_record15("drarador012", "taa116", "")
        update_record15("drarador012", "taa117", "")
        update_record15("drarador012", "taa118", "")
        update_record15("drarador012", "taa119", "")
        update_record15("drarador012", "taa120", "")
        update_record15("drarador012", "taa121", "")
        update_record15("drarador012", "taa122", "")
        update_record15("drarador012", "taa123", "")
        update_record15("drarador012", "taa124", "")
        update_record15("drarador012", "taa125", "")
        update_record15("drarador012", "taa126", "")
        update_record15("drarador012", "taa127", "")
        update_record15("drarador012", "taa128", "")
        update_record15("drarador012", "taa129", "")
        update_record15("drarador012", "taa130", "")
        update_record15("drarador012", "taa131", "")
        update_record15("drarador012", "taa132", "")
        update_record15("drarador012", "taa133", "")
        update_record15("drarador012", "taa134", "")
        update_record15("drarador012", "taa135", "")
        update_record15("drarador012", "taa136", "")
        update_record15("drarador012", "taa137", "")
        update_record15("drarador012", "taa138", "")
        update_record15("drarador012", "taa139", "")
        update_record15("drarador012", "taa140", "")

    End Sub
    ''' <summary>
    ''' Calls insert_table231_1 for the eleven tables drarador45 to drarador55, in order.
    ''' </summary>
    Public Sub tahdith162()
        ' Nothing here catches exceptions, so if a call throws, the tables after it in the list
        ' are not reached.
        insert_table231_1("drarador45")
        insert_table231_1("drarador46")
        insert_table231_1("drarador47")
        insert_table231_1("drarador48")

        insert_table231_1("drarador49")
        insert_table231_1("drarador50")
        insert_table231_1("drarador51")
        insert_table231_1("drarador52")
        insert_table231_1("drarador53")
        insert_table231_1("drarador54")
        insert_table231_1("drarador55")
    End Sub

End Module
