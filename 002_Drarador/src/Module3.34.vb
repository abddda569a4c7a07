' One-off update routines that rewrite stored codes, settings and columns in the database. Each
' routine reads rows into a DataSet through SqlDataAdapter on the shared connection string CSUD,
' then passes table, column, value and usually a serial key to helpers such as update_record31,
' update_record23 and update_record15. The adapters, datasets, rows and kk counters are
' module-level variables shared by every routine, so nested loops use differently numbered sets (2
' and 3, 13 and 14, 300 and 301) to avoid overwriting the outer loop's rows. Per-account and
' per-item table names are derived from stored names through three chained Modify_table calls or
' through Get_t. Errors in most routines end the routine with a message box whose title carries a
' distinct code, leaving rows already updated as they are.
Imports System.Data
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Partial Module Module3
    ''' <summary>
    ''' Walks every bill9 row in bill901 order and branches on bill933. "أولية" writes "i16" to
    ''' bill946; "كلفة", "مخصص" and "مصنعة" write "i13". Each branch then recodes the linked rows
    ''' for the same bill number. Item tables come from Get_t on bill940 or bill941, and the last
    ''' matching manufacturing row there gets mat11 together with unite from bill912. Account tables
    ''' come from bill902, bill919, bill924 or bill903, and their matching "فاتورة تصنيع" rows get
    ''' acunt7 = "i13". Rows with any other bill933 value are skipped.
    ''' </summary>
    Public Sub tahdith135()
        Try
            Dim i As Integer
            Dim ttname, ssearch13 As String

            strSQL2 = "select * from bill9 order by bill901 "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If data_row2("bill933") = "أولية" Then
                    update_record31("bill9", "bill946", "i16", "serial", data_row2("serial"))
                    ttname = Get_t(data_row2("bill940"), 1)
                    ' bnumber is compared with CStr(Val(bill901)), so a stored "007" matches "7",
                    ' and a bill901 without a leading number becomes "0".
                    strSQL3 = "select * from " + ttname + " where bnumber = '" + CStr(Val(data_row2("bill901"))) + "' and bkind = 'تصنيع إخراج'"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        ' Only the last returned row, at index kk3, is updated. The query has no
                        ' order by, so which row comes last is up to the database.
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        ' The same helper writes both taa37 and taa35 in tahdith142, so here mat11
                        ' and unite are written together on the row picked by serial.
                        update_record23(ttname, "mat11", "i16", "unite", data_row2("bill912"), "serial", data_row3("serial"))
                    End If
                    ' Each Modify_table pass takes the previous pass's result, so the three calls
                    ' must stay chained in this order to reach the account table name.
                    ssearch13 = Modify_table(data_row2("bill902"))
                    ssearch13 = Modify_table(ssearch13)
                    ssearch13 = Modify_table(ssearch13)

                    strSQL3 = "select * from " + ssearch13 + " where bnumber = '" + CStr(Val(data_row2("bill901"))) + "' and bkind = 'فاتورة تصنيع'"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' In the "أولية" branch every matching invoice row is recoded. The "كلفة" and
                    ' "مخصص" branches recode only the last match.
                    For i3 As Integer = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(i3)
                        update_record31(ssearch13, "acunt7", "i13", "serial", data_row3("serial"))
                    Next
                ElseIf data_row2("bill933") = "كلفة" Then
                    update_record31("bill9", "bill946", "i13", "serial", data_row2("serial"))
                    ssearch13 = Modify_table(data_row2("bill919"))
                    ssearch13 = Modify_table(ssearch13)
                    ssearch13 = Modify_table(ssearch13)
                    ' An empty derived name skips the query entirely, so a bill with no account in
                    ' bill919 changes only its own bill946.
                    If ssearch13 <> "" Then
                        strSQL3 = "select * from " + ssearch13 + " where bnumber = '" + CStr(Val(data_row2("bill901"))) + "' and bkind = 'فاتورة تصنيع'"
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_set3 = New DataSet()
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1

                        If kk3 >= 0 Then
                            data_row3 = data_set3.Tables(0).Rows(kk3)
                            update_record31(ssearch13, "acunt7", "i13", "serial", data_row3("serial"))
                        End If
                    End If
                ElseIf data_row2("bill933") = "مخصص" Then
                    update_record31("bill9", "bill946", "i13", "serial", data_row2("serial"))
                    ssearch13 = Modify_table(data_row2("bill924"))
                    ssearch13 = Modify_table(ssearch13)
                    ssearch13 = Modify_table(ssearch13)
                    If ssearch13 <> "" Then
                        strSQL3 = "select * from " + ssearch13 + " where bnumber = '" + CStr(Val(data_row2("bill901"))) + "' and bkind = 'فاتورة تصنيع'"
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_set3 = New DataSet()
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1

                        If kk3 >= 0 Then
                            data_row3 = data_set3.Tables(0).Rows(kk3)
                            update_record31(ssearch13, "acunt7", "i13", "serial", data_row3("serial"))
                        End If
                    End If
                ElseIf data_row2("bill933") = "مصنعة" Then
                    ' Unlike "أولية", the item row for "مصنعة" is looked up with bkind "تصنيع
                    ' إدخال" and receives "i13" rather than "i16".
                    update_record31("bill9", "bill946", "i13", "serial", data_row2("serial"))
                    ssearch13 = Get_t(data_row2("bill941"), 1)
                    strSQL3 = "select * from " + ssearch13 + " where bnumber = '" + CStr(Val(data_row2("bill901"))) + "' and bkind = 'تصنيع إدخال'"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        update_record23(ssearch13, "mat11", "i13", "unite", data_row2("bill912"), "serial", data_row3("serial"))
                    End If
                    ssearch13 = Modify_table(data_row2("bill903"))
                    ssearch13 = Modify_table(ssearch13)
                    ssearch13 = Modify_table(ssearch13)
                    strSQL3 = "select * from " + ssearch13 + " where bnumber = '" + CStr(Val(data_row2("bill901"))) + "' and bkind = 'فاتورة تصنيع'"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For i3 As Integer = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(i3)
                        update_record31(ssearch13, "acunt7", "i13", "serial", data_row3("serial"))
                    Next
                End If
            Next
        Catch ex As Exception
            ' An exception stops the whole loop at the current bill, and earlier bills keep their
            ' new codes.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4368")
        End Try
    End Sub
    ''' <summary>
    ''' Copies taa01 from the drarador026 row with taa03 = '1' into the basics and bond settings. It
    ''' then writes that value to acunt11 on every "دفع" and "قبض" ledger row. When several rows
    ''' match, the last one wins. When none match, an empty string is written everywhere.
    ''' </summary>
    Public Sub tahdith136()
        Try
            Dim i As Integer
            Dim sser, ssearch13 As String
            ' When no drarador026 row has taa03 = '1', every column below is set to an empty string.
            strSQL3 = "select * from drarador026 where taa03 ='1'"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                sser = data_row3("taa01")
            Else
                sser = ""
            End If
            update_record15("basics", "reselw", sser)
            update_record15("basics", "rsbashow", sser)
            update_record15("basics", "rsdnshow", sser)
            update_record15("basics", "rspshow", sser)
            update_record15("bond1", "bon13", sser)
            update_record15("bond2", "bon13", sser)
            update_record15("bond3", "bon13", sser)
            ' Only treetable rows with cchek '0' or '1' name account tables to scan. Each acom
            ' value goes through the same three Modify_table passes as in tahdith135.
            strSQL300 = "select * from treetable where cchek = '0' or cchek = '1' "
            data_adapter300 = New SqlDataAdapter(strSQL300, CSUD)
            data_set300 = New DataSet()
            data_adapter300.Fill(data_set300)
            kk300 = data_set300.Tables(0).Rows.Count - 1
            For i = 0 To kk300
                ' data_row3 is reused here for treetable rows, so it no longer holds the drarador026
                ' row read above.
                data_row3 = data_set300.Tables(0).Rows(i)
                ssearch13 = Modify_table(data_row3("acom"))
                ssearch13 = Modify_table(ssearch13)
                ssearch13 = Modify_table(ssearch13)
                strSQL301 = "select * from " + ssearch13 + " where bkind = 'دفع' or bkind = 'قبض'"
                data_adapter301 = New SqlDataAdapter(strSQL301, CSUD)
                data_set301 = New DataSet()
                data_adapter301.Fill(data_set301)
                kk301 = data_set301.Tables(0).Rows.Count - 1
                For i300 As Integer = 0 To kk301
                    ' ifori keeps the index of the ledger row being written, so the error message
                    ' can show where the loop stopped.
                    ifori = i300
                    data_row301 = data_set301.Tables(0).Rows(i300)
                    update_record31(ssearch13, "acunt11", sser, "serial", data_row301("serial"))
                Next
            Next
        Catch ex As Exception
            ' The index is joined directly to the text with no separator. A failure on row 12
            ' shows "12" followed by the exception message.
            MsgBox(ifori & ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4376")
        End Try
    End Sub
    ''' <summary>
    ''' Repeats the drarador026 lookup of tahdith136 but copies taa02 into basics.rsbar. When
    ''' several rows match, the last one wins, and an empty string is written when none match.
    ''' </summary>
    Public Sub tahdith137()
        Try
            Dim sser As String
            strSQL3 = "select * from drarador026 where taa03 ='1'"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                sser = data_row3("taa02")
            Else
                sser = ""
            End If
            update_record15("basics", "rsbar", sser)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4379")
        End Try
    End Sub
    ''' <summary>
    ''' Pairs codes with kinds. bond2.bon15 becomes "k3" and bond3.bon15 becomes "k4". Then, in each
    ''' account table named by treetable rows with cchek 0 or 1, "قبض" rows get acunt7 = "k3" and
    ''' "دفع" rows get acunt7 = "k4".
    ''' </summary>
    Public Sub tahdith138()
        Try
            Dim i As Integer
            Dim ssearch13, newkind As String
            update_record15("bond2", "bon15", "k3")
            update_record15("bond3", "bon15", "k4")
            ' cchek is compared with bare numbers here, while tahdith136 compares it with quoted
            ' '0' and '1'.
            strSQL13 = "select * from treetable where cchek = 0 or cchek = 1 "
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet()
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ssearch13 = Modify_table(data_row13("acom"))
                ssearch13 = Modify_table(ssearch13)
                ssearch13 = Modify_table(ssearch13)
                newkind = "قبض"
                strSQL14 = "select * from " + ssearch13 + " where bkind = '" + newkind + "' "
                data_adapter14 = New SqlDataAdapter(strSQL14, CSUD)
                data_set14 = New DataSet()
                data_adapter14.Fill(data_set14)
                kk14 = data_set14.Tables(0).Rows.Count - 1
                For i300 As Integer = 0 To kk14
                    data_row14 = data_set14.Tables(0).Rows(i300)
                    update_record31(ssearch13, "acunt7", "k3", "serial", data_row14("serial"))
                Next
                ' The second query reuses the same adapter, dataset and kk14 variables, so the
                ' "قبض" loop must finish before these are replaced.
                newkind = "دفع"
                strSQL14 = "select * from " + ssearch13 + " where bkind = '" + newkind + "' "
                data_adapter14 = New SqlDataAdapter(strSQL14, CSUD)
                data_set14 = New DataSet()
                data_adapter14.Fill(data_set14)
                kk14 = data_set14.Tables(0).Rows.Count - 1
                For i300 As Integer = 0 To kk14
                    data_row14 = data_set14.Tables(0).Rows(i300)
                    update_record31(ssearch13, "acunt7", "k4", "serial", data_row14("serial"))
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4390")
        End Try
    End Sub
    ''' <summary>
    ''' Recodes purchase returns in two places with one mapping: "مرتجع شراء آجل" becomes "i7" and
    ''' "مرتجع شراء نقدي" becomes "i8". A cash return, for example, gets "i8" in bill4.bill16 and
    ''' also in mat11 of each item table that holds it.
    ''' </summary>
    Public Sub tahdith139()
        Try
            Dim i As Integer
            Dim ssearch13 As String

            strSQL2 = "select * from bill4 order by bnumber "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If data_row2("bkind") = "مرتجع شراء آجل" Then
                    update_record31("bill4", "bill16", "i7", "serial", data_row2("serial"))
                ElseIf data_row2("bkind") = "مرتجع شراء نقدي" Then
                    update_record31("bill4", "bill16", "i8", "serial", data_row2("serial"))
                End If
            Next
            ' Item tables come only from treetable1 rows with mchek 1, 4 or 5. Get_t is called
            ' with 3 here, where tahdith135 calls it with 1.
            strSQL13 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 "
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet()
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ssearch13 = Get_t(data_row13("mcom"), 3)
                strSQL14 = "select * from " + ssearch13 + " where bkind = 'مرتجع شراء نقدي' or bkind = 'مرتجع شراء آجل'"
                data_adapter14 = New SqlDataAdapter(strSQL14, CSUD)
                data_set14 = New DataSet()
                data_adapter14.Fill(data_set14)
                kk14 = data_set14.Tables(0).Rows.Count - 1
                For i300 As Integer = 0 To kk14
                    data_row14 = data_set14.Tables(0).Rows(i300)
                    ' The query already limits rows to the two return kinds, so this If only
                    ' chooses between "i7" and "i8".
                    If data_row14("bkind") = "مرتجع شراء آجل" Then
                        update_record31(ssearch13, "mat11", "i7", "serial", data_row14("serial"))
                    ElseIf data_row14("bkind") = "مرتجع شراء نقدي" Then
                        update_record31(ssearch13, "mat11", "i8", "serial", data_row14("serial"))
                    End If
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4396")
        End Try
    End Sub
    ''' <summary>
    ''' Passes table unites, column unumber and SQL type int to ra_table. tahdith146 uses the same
    ''' argument pattern for decimal columns.
    ''' </summary>
    Public Sub tahdith140()
        ra_table("unites", "unumber", "int")
    End Sub
    ''' <summary>
    ''' Runs fixe_tabler28 on the 53 drarador014 columns taa448 through taa500, then writes
    ''' defaults. taa448–taa458 and taa459–taa467 form two settings groups, each with sizes,
    ''' "Arial", "12" and ending in "2". Every column from taa468 on is set to an empty string.
    ''' </summary>
    Public Sub tahdith141()
        fixe_tabler28("drarador014", "taa448")
        fixe_tabler28("drarador014", "taa449")
        fixe_tabler28("drarador014", "taa450")
        fixe_tabler28("drarador014", "taa451")
        fixe_tabler28("drarador014", "taa452")
        fixe_tabler28("drarador014", "taa453")
        fixe_tabler28("drarador014", "taa454")
        fixe_tabler28("drarador014", "taa455")
        fixe_tabler28("drarador014", "taa456")
        fixe_tabler28("drarador014", "taa457")
        fixe_tabler28("drarador014", "taa458")
        fixe_tabler28("drarador014", "taa459")
        fixe_tabler28("drarador014", "taa460")
        fixe_tabler28("drarador014", "taa461")
        fixe_tabler28("drarador014", "taa462")
        fixe_tabler28("drarador014", "taa463")
        fixe_tabler28("drarador014", "taa464")
        fixe_tabler28("drarador014", "taa465")
        fixe_tabler28("drarador014", "taa466")
        fixe_tabler28("drarador014", "taa467")
        fixe_tabler28("drarador014", "taa468")
        fixe_tabler28("drarador014", "taa469")
        fixe_tabler28("drarador014", "taa470")
        fixe_tabler28("drarador014", "taa471")
        fixe_tabler28("drarador014", "taa472")
        fixe_tabler28("drarador014", "taa473")
        fixe_tabler28("drarador014", "taa474")
        fixe_tabler28("drarador014", "taa475")
        fixe_tabler28("drarador014", "taa476")
        fixe_tabler28("drarador014", "taa477")
        fixe_tabler28("drarador014", "taa478")
        fixe_tabler28("drarador014", "taa479")
        fixe_tabler28("drarador014", "taa480")
        fixe_tabler28("drarador014", "taa481")
        fixe_tabler28("drarador014", "taa482")
        fixe_tabler28("drarador014", "taa483")
        fixe_tabler28("drarador014", "taa484")
        fixe_tabler28("drarador014", "taa485")
        fixe_tabler28("drarador014", "taa486")
        fixe_tabler28("drarador014", "taa487")
        fixe_tabler28("drarador014", "taa488")
        fixe_tabler28("drarador014", "taa489")
        fixe_tabler28("drarador014", "taa490")
        fixe_tabler28("drarador014", "taa491")
        fixe_tabler28("drarador014", "taa492")
        fixe_tabler28("drarador014", "taa493")
        fixe_tabler28("drarador014", "taa494")
        fixe_tabler28("drarador014", "taa495")
        fixe_tabler28("drarador014", "taa496")
        fixe_tabler28("drarador014", "taa497")
        fixe_tabler28("drarador014", "taa498")
        fixe_tabler28("drarador014", "taa499")
        fixe_tabler28("drarador014", "taa500")
        ' These defaults are written only after every fixe_tabler28 call above. tahdith144 and
        ' tahdith145 later fill taa468–taa479, so running this routine after them would empty
        ' those columns again.
        update_record15("drarador014", "taa448", "0")
        update_record15("drarador014", "taa449", "25")
        update_record15("drarador014", "taa450", "10")
        update_record15("drarador014", "taa451", "260")
        update_record15("drarador014", "taa452", "30")
        update_record15("drarador014", "taa453", "Arial")
        update_record15("drarador014", "taa454", "12")
        update_record15("drarador014", "taa455", "1")
        update_record15("drarador014", "taa456", "0")
        update_record15("drarador014", "taa457", "0")
        update_record15("drarador014", "taa458", "2")
        update_record15("drarador014", "taa459", "0")
        update_record15("drarador014", "taa460", "10")
        update_record15("drarador014", "taa461", "30")
        update_record15("drarador014", "taa462", "Arial")
        update_record15("drarador014", "taa463", "12")
        update_record15("drarador014", "taa464", "1")
        update_record15("drarador014", "taa465", "0")
        update_record15("drarador014", "taa466", "0")
        update_record15("drarador014", "taa467", "2")
        update_record15("drarador014", "taa468", "")
        update_record15("drarador014", "taa469", "")
        update_record15("drarador014", "taa470", "")
        update_record15("drarador014", "taa471", "")
        update_record15("drarador014", "taa472", "")
        update_record15("drarador014", "taa473", "")
        update_record15("drarador014", "taa474", "")
        update_record15("drarador014", "taa475", "")
        update_record15("drarador014", "taa476", "")
        update_record15("drarador014", "taa477", "")
        update_record15("drarador014", "taa478", "")
        update_record15("drarador014", "taa479", "")
        update_record15("drarador014", "taa480", "")
        update_record15("drarador014", "taa481", "")
        update_record15("drarador014", "taa482", "")
        update_record15("drarador014", "taa483", "")
        update_record15("drarador014", "taa484", "")
        update_record15("drarador014", "taa485", "")
        update_record15("drarador014", "taa486", "")
        update_record15("drarador014", "taa487", "")
        update_record15("drarador014", "taa488", "")
        update_record15("drarador014", "taa489", "")
        update_record15("drarador014", "taa490", "")
        update_record15("drarador014", "taa491", "")
        update_record15("drarador014", "taa492", "")
        update_record15("drarador014", "taa493", "")
        update_record15("drarador014", "taa494", "")
        update_record15("drarador014", "taa495", "")
        update_record15("drarador014", "taa496", "")
        update_record15("drarador014", "taa497", "")
        update_record15("drarador014", "taa498", "")
        update_record15("drarador014", "taa499", "")
        update_record15("drarador014", "taa500", "")
    End Sub
    ''' <summary>
    ''' For each drarador34 row in taa18 order, reformats the time text in taa19 as "HH:mm" into
    ''' taa37. taa35 is reformatted the same way, or set to the taa37 value when it is empty.
    ''' </summary>
    Public Sub tahdith142()
        Try
            ' The picker is never shown. Setting its Text parses a string into Value, and one
            ' instance is reused for both columns of every row.
            Dim tuse As New DateTimePicker
            Dim ssettlement, name2, uptime2, uptime3 As String
            Dim i As Integer
            strSQL3 = "select * from drarador34 order by taa18"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                name2 = data_row3("taa19")
                tuse.Text = name2
                uptime2 = tuse.Value.ToString("HH:mm")
                ssettlement = data_row3("taa35")
                ' An empty taa35 gets the same 24-hour value just computed for taa37, so both
                ' columns always hold "HH:mm" text after the update.
                If ssettlement = "" Then
                    uptime3 = uptime2
                Else
                    tuse.Text = ssettlement
                    uptime3 = tuse.Value.ToString("HH:mm")
                End If
                update_record23("drarador34", "taa37", uptime2, "taa35", uptime3, "serial", data_row3("serial"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4427")
        End Try
    End Sub
    ''' <summary>
    ''' Clears three basics display columns. tahdith148 sets the same three to "1", so the later of
    ''' the two routines decides their value.
    ''' </summary>
    Public Sub tahdith143()
        update_record15("basics", "rsushow", "")
        update_record15("basics", "rsdshow", "")
        update_record15("basics", "rssshow", "")
    End Sub
    ''' <summary>
    ''' Fills the drarador014 settings group taa468–taa478 that tahdith141 left empty, using the
    ''' same "Arial" and "12" pattern as its earlier groups.
    ''' </summary>
    Public Sub tahdith144()
        update_record15("drarador014", "taa468", "0")
        update_record15("drarador014", "taa469", "30")
        update_record15("drarador014", "taa470", "10")
        update_record15("drarador014", "taa471", "30")
        update_record15("drarador014", "taa472", "30")
        update_record15("drarador014", "taa473", "Arial")
        update_record15("drarador014", "taa474", "12")
        update_record15("drarador014", "taa475", "0")
        update_record15("drarador014", "taa476", "0")
        update_record15("drarador014", "taa477", "0")
        update_record15("drarador014", "taa478", "1")
    End Sub
    ''' <summary>
    ''' Sets taa479, the next column after the group filled by tahdith144.
    ''' </summary>
    Public Sub tahdith145()
        update_record15("drarador014", "taa479", "A4")
    End Sub
    ''' <summary>
    ''' Adds a_out and a_in as decimal(18, 4) columns through ra_table to each item table named by
    ''' treetable1, visiting rows in mfraction order. This routine has no Try block, so any failure
    ''' reaches the caller.
    ''' </summary>
    Public Sub tahdith146()
        Dim i As Integer
        Dim ssearch13 As String

        strSQL2 = "select * from treetable1 order by mfraction "
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet()
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            ' The nested form applies Modify_table three times, the same as the three chained
            ' assignments in the other routines.
            ssearch13 = Modify_table(Modify_table(Modify_table(data_row2("mcom"))))
            ra_table(ssearch13, "a_out", "decimal(18, 4)")
            ra_table(ssearch13, "a_in", "decimal(18, 4)")
            ' ppr is read right after Sppr receives the current index and the last index, and it
            ' drives Form1's progress bar. DoEvents lets the form repaint between tables.
            Sppr(i, kk2)
            Form1.ProgressBar1.Value = ppr
            Application.DoEvents()
        Next
    End Sub
    ''' <summary>
    ''' Writes two account labels, each text followed by an account number, into basics.
    ''' </summary>
    Public Sub tahdith147()
        update_record15("basics", "rsdis", "مشتريات  -901")
        update_record15("basics", "m_resel", "الحسم التجاري  -906")
    End Sub
    ''' <summary>
    ''' Turns on four basics display columns and sets four caption columns to the numbered labels
    ''' "اضافي 1" through "اضافي 4".
    ''' </summary>
    Public Sub tahdith148()
        update_record15("basics", "rsushow", "1")
        update_record15("basics", "rsdshow", "1")
        update_record15("basics", "rssshow", "1")
        update_record15("basics", "rsnumshow", "1")
        update_record15("basics", "m_sdis_r", "اضافي 1")
        update_record15("basics", "m_tran_rs", "اضافي 2")
        update_record15("basics", "rs_not", "اضافي 3")
        update_record15("basics", "f_not", "اضافي 4")
    End Sub
    ''' <summary>
    ''' Calls Form1.insert_table231_20 once for each of the eleven names libraa20 through libraa30,
    ''' in ascending order.
    ''' </summary>
    Public Sub tahdith149()
        Form1.insert_table231_20("libraa20")
        Form1.insert_table231_20("libraa21")
        Form1.insert_table231_20("libraa22")
        Form1.insert_table231_20("libraa23")
        Form1.insert_table231_20("libraa24")
        Form1.insert_table231_20("libraa25")
        Form1.insert_table231_20("libraa26")
        Form1.insert_table231_20("libraa27")
        Form1.insert_table231_20("libraa28")
        Form1.insert_table231_20("libraa29")
        Form1.insert_table231_20("libraa30")
    End Sub
End Module
