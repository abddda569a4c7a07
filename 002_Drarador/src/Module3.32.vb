' Holds update steps tahdith67 to tahdith92, each a parameterless Sub that passes fixed table
' names, column names, SQL type text and starting values to helper routines for a company
' database. The steps take nothing back from those helpers. Only tahdith71 and tahdith80 query the
' database themselves, through SqlDataAdapter on CSUD. Their numbers set the order they run in,
' and later steps rely on earlier ones: tahdith89 names drarador026 from tahdith85, and tahdith82
' to tahdith84 pass values for basics columns that tahdith81 passes empty. The public flag
' tahdith_new is the one field declared here.
Imports System
Imports System.Data.SqlClient
Imports System.Net.WebRequestMethods
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions
Imports AForge.Video.DirectShow
Imports System.IO.Ports
Imports DesktopSerialIO
Imports System.Management.Instrumentation
Partial Module Module3

    ''' <summary>
    ''' True while Process4 (File > New database) runs these steps on a company whose tables were just
    ''' made at their present widths: a column a step adds that is already there, or drops that is
    ''' already gone, is then not reported by the column helpers.
    ''' </summary>
    Public tahdith_new As Boolean
    ''' <summary>
    ''' Step 67. drarador007 to drarador010 are built here before the ra_table calls below name
    ''' them, so these four calls must stay ahead of the column changes on those tables.
    ''' </summary>
    Public Sub tahdith67()
        '=============C===============
        Call insert_table231("drarador007")
        Call insert_table231("drarador008")
        Call insert_table231("drarador009")
        Call insert_table231("drarador010")
        ' drarador011 goes through insert_tablecomcar, not insert_table231, and is not in either
        ' ra_table list that follows.
        Call insert_tablecomcar("drarador011")
        '=======
        Call ra_table("drarador003", "taa02", "varchar (1200)")
        ' The same nine tables and the type text "varchar (1200)" repeat in the taa01 block below,
        ' with taa02 passed before taa01. A table added to one list needs the matching line in the
        ' other, or the two columns will differ for that table.
        Call ra_table("drarador004", "taa02", "varchar (1200)")
        Call ra_table("drarador006", "taa02", "varchar (1200)")
        Call ra_table("drarador007", "taa02", "varchar (1200)")
        Call ra_table("drarador008", "taa02", "varchar (1200)")
        Call ra_table("drarador009", "taa02", "varchar (1200)")
        Call ra_table("drarador010", "taa02", "varchar (1200)")
        ' drarador015 and drarador017, like drarador003, drarador004 and drarador006, are not
        ' passed to any builder in these steps, unlike drarador007 to drarador010 above.
        Call ra_table("drarador015", "taa02", "varchar (1200)")
        Call ra_table("drarador017", "taa02", "varchar (1200)")
        '===========================
        Call ra_table("drarador003", "taa01", "varchar (1200)")
        Call ra_table("drarador004", "taa01", "varchar (1200)")
        Call ra_table("drarador006", "taa01", "varchar (1200)")
        Call ra_table("drarador007", "taa01", "varchar (1200)")
        Call ra_table("drarador008", "taa01", "varchar (1200)")
        Call ra_table("drarador009", "taa01", "varchar (1200)")
        Call ra_table("drarador010", "taa01", "varchar (1200)")
        Call ra_table("drarador015", "taa01", "varchar (1200)")
        Call ra_table("drarador017", "taa01", "varchar (1200)")


    End Sub
    '==============================================================
    '==============================================================
    Public Sub tahdith68()

        '==============G============================
        Call ra_table("profit", "bnumber", "int")
        ' bnumber and orderz get the type text "int" rather than the "varchar (1200)" of
        ' tahdith67, so ra_table's third argument carries the SQL type name as written.
        Call ra_table("profit", "orderz", "int")
        '=================================
        Call fixe_table20("profit", "pro1", "pro2", "pro3", "pro4", "pro5", "pro6", "pro7", "pro8", "pro9", "pro10")
        ' These six calls take no arguments, so the order written here is the only order they get.
        ' up_tre and up_tree are separate routines called at different points in the sequence.
        Call fixe_table_his()
        Call fixe_table_bill()
        Call up_tre()
        Call fixe_table_prof()
        Call up_tree()
        Call fixe_table_daily()
    End Sub

    '==============================================================
    Public Sub tahdith69()
        ' fixe_table22 receives employee and all 75 names taa01 to taa75. tahdith71 passes the
        ' same 75 names, in the same order, to update_record28 with empty values.
        Call fixe_table22("employee", "taa01", "taa02", "taa03", "taa04", "taa05", "taa06", "taa07", "taa08", "taa09", "taa10", "taa11", "taa12", "taa13", "taa14", "taa15", "taa16", "taa17", "taa18", "taa19", "taa20", "taa21", "taa22", "taa23", "taa24", "taa25", "taa26", "taa27", "taa28", "taa29", "taa30", "taa31", "taa32", "taa33", "taa34", "taa35", "taa36", "taa37", "taa38", "taa39", "taa40", "taa41", "taa42", "taa43", "taa44", "taa45", "taa46", "taa47", "taa48", "taa49", "taa50", "taa51", "taa52", "taa53", "taa54", "taa55", "taa56", "taa57", "taa58", "taa59", "taa60", "taa61", "taa62", "taa63", "taa64", "taa65", "taa66", "taa67", "taa68", "taa69", "taa70", "taa71", "taa72", "taa73", "taa74", "taa75")
    End Sub


    '==============================================================
    Public Sub tahdith70()
        Call fixe_table20("bill2", "bill21", "bill22", "bill23", "bill24", "bill25", "bill26", "bill27", "bill28", "bill29", "bill30")
        ' In both calls shown, update_record27 takes twelve column and value pairs. Here they run
        ' from bill19 to bill30, all "", so bill19 and bill20 get values too, although
        ' fixe_table20 above was not given them.
        Call update_record27("bill2", "bill19", "", "bill20", "", "bill21", "", "bill22", "", "bill23", "", "bill24", "", "bill25", "", "bill26", "", "bill27", "", "bill28", "", "bill29", "", "bill30", "")

    End Sub




    '==============================================================
    Public Sub tahdith71()

        ' Each of the 75 employee columns is paired with "" before the date pass below gives nine
        ' of them the fdate value.
        Call update_record28("employee", "taa01", "", "taa02", "", "taa03", "", "taa04", "", "taa05", "", "taa06", "", "taa07", "", "taa08", "", "taa09", "", "taa10", "", "taa11", "", "taa12", "", "taa13", "", "taa14", "", "taa15", "", "taa16", "", "taa17", "", "taa18", "", "taa19", "", "taa20", "", "taa21", "", "taa22", "", "taa23", "", "taa24", "", "taa25", "", "taa26", "", "taa27", "", "taa28", "", "taa29", "", "taa30", "", "taa31", "", "taa32", "", "taa33", "", "taa34", "", "taa35", "", "taa36", "", "taa37", "", "taa38", "", "taa39", "", "taa40", "", "taa41", "", "taa42", "", "taa43", "", "taa44", "", "taa45", "", "taa46", "", "taa47", "", "taa48", "", "taa49", "", "taa50", "", "taa51", "", "taa52", "", "taa53", "", "taa54", "", "taa55", "", "taa56", "", "taa57", "", "taa58", "", "taa59", "", "taa60", "", "taa61", "", "taa62", "", "taa63", "", "taa64", "", "taa65", "", "taa66", "", "taa67", "", "taa68", "", "taa69", "", "taa70", "", "taa71", "", "taa72", "", "taa73", "", "taa74", "", "taa75", "")
        ' strSQL1, data_adapter1, data_set1, kk1, data_row1 and ffdate are not declared in this
        ' Sub, so it reads and overwrites variables shared outside it. tahdith80 declares its own
        ' strSQL1, data_adapter1, kk1 and data_row1 instead.
        strSQL1 = "select * from basics "
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        ' Fill loads every basics row into data_set1.Tables(0), and the adapter handles the
        ' connection for the query itself.
        data_adapter1.Fill(data_set1)
        ' kk1 is the index of the last row. With three rows in basics it is 2, and with none it is
        ' -1, which sends control to the fixed date.
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            ' The query has no ORDER BY, so the row taken is whichever one the server returns
            ' last.
            data_row1 = data_set1.Tables(0).Rows(kk1)
            ffdate = data_row1.Item("fdate")


        Else
            ' This fixed text is used only when basics has no rows at all.
            ffdate = "2012/01/01"

        End If
        ' update_record29 gets nine pairs, all with the same ffdate: taa11, taa14, taa16, taa18,
        ' taa22, taa23, taa28, taa29 and taa35. The other 66 employee columns get no date in this
        ' step.
        Call update_record29("employee", "taa11", ffdate, "taa14", ffdate, "taa16", ffdate, "taa18", ffdate, "taa22", ffdate, "taa23", ffdate, "taa28", ffdate, "taa29", ffdate, "taa35", ffdate)
    End Sub

    '==============================================================
    Public Sub tahdith72()
        ' Fix_tre3 runs here with no arguments. It runs again at the end of tahdith81, after
        ' treetable1's trem3 is passed to ra_table.
        Call Fix_tre3()
    End Sub

    '==============================================================
    Public Sub tahdith73()
        ' fixe_table24 is given stores1 and three column names. Fix_tre4 follows in the same step,
        ' so it runs only after those names have been passed.
        Call fixe_table24("stores1", "sname1", "sname2", "sname3")
        Call Fix_tre4()
    End Sub

    '==============================================================
    Public Sub tahdith74()
        ' unites and five names, uname1 to uname5, go to fixe_table25 before t_unites runs.
        Call fixe_table25("unites", "uname1", "uname2", "uname3", "uname4", "uname5")
        Call t_unites()
    End Sub

    '==============================================================
    Public Sub tahdith75()
        ' update_record_t23 takes seven pairs on basics, bas140 to bas146: three "0" values,
        ' Arabic text for bas143, then 80, 60 and 70 passed as strings.
        Call update_record_t23("basics", "bas140", "0", "bas141", "0", "bas142", "0", "bas143", "اللون", "bas144", "80", "bas145", "60", "bas146", "70")
    End Sub

    '==============================================================
    Public Sub tahdith76()

        ' fixe_table26 takes forty column names, here taa401 to taa440 on drarador014. tahdith79
        ' reuses it for bill31 to bill70 on bill2.
        Call fixe_table26("drarador014", "taa401", "taa402", "taa403", "taa404", "taa405", "taa406", "taa407", "taa408", "taa409", "taa410", "taa411", "taa412", "taa413", "taa414", "taa415", "taa416", "taa417", "taa418", "taa419", "taa420", "taa421", "taa422", "taa423", "taa424", "taa425", "taa426", "taa427", "taa428", "taa429", "taa430", "taa431", "taa432", "taa433", "taa434", "taa435", "taa436", "taa437", "taa438", "taa439", "taa440")
        ' update_record41 pairs the same forty names with "", in the order fixe_table26 received
        ' them.
        Call update_record41("drarador014", "taa401", "", "taa402", "", "taa403", "", "taa404", "", "taa405", "", "taa406", "", "taa407", "", "taa408", "", "taa409", "", "taa410", "", "taa411", "", "taa412", "", "taa413", "", "taa414", "", "taa415", "", "taa416", "", "taa417", "", "taa418", "", "taa419", "", "taa420", "", "taa421", "", "taa422", "", "taa423", "", "taa424", "", "taa425", "", "taa426", "", "taa427", "", "taa428", "", "taa429", "", "taa430", "", "taa431", "", "taa432", "", "taa433", "", "taa434", "", "taa435", "", "taa436", "", "taa437", "", "taa438", "", "taa439", "", "taa440", "")


    End Sub

    '==============================================================
    Public Sub tahdith77()
        ' This line is written without Call, which in Visual Basic has the same effect.
        ' drarador014's taa01 gets "int", while tahdith67 passed "varchar (1200)" for taa01 on
        ' other tables and never named drarador014.
        ra_table("drarador014", "taa01", "int")
    End Sub

    '==============================================================
    Public Sub tahdith78()
        ' Step 78. drarador020 has its own builder; drarador021 to drarador024 share
        ' insert_table2331.
        Call insert_table_care("drarador020")
        Call insert_table2331("drarador021")
        Call insert_table2331("drarador022")
        Call insert_table2331("drarador023")
        Call insert_table2331("drarador024")

    End Sub

    '==============================================================
    Public Sub tahdith79()
        ' This is the same forty-column pattern as tahdith76 and continues bill2 from bill31,
        ' where tahdith70's bill30 ended.
        Call fixe_table26("bill2", "bill31", "bill32", "bill33", "bill34", "bill35", "bill36", "bill37", "bill38", "bill39", "bill40", "bill41", "bill42", "bill43", "bill44", "bill45", "bill46", "bill47", "bill48", "bill49", "bill50", "bill51", "bill52", "bill53", "bill54", "bill55", "bill56", "bill57", "bill58", "bill59", "bill60", "bill61", "bill62", "bill63", "bill64", "bill65", "bill66", "bill67", "bill68", "bill69", "bill70")
        Call update_record41("bill2", "bill31", "", "bill32", "", "bill33", "", "bill34", "", "bill35", "", "bill36", "", "bill37", "", "bill38", "", "bill39", "", "bill40", "", "bill41", "", "bill42", "", "bill43", "", "bill44", "", "bill45", "", "bill46", "", "bill47", "", "bill48", "", "bill49", "", "bill50", "", "bill51", "", "bill52", "", "bill53", "", "bill54", "", "bill55", "", "bill56", "", "bill57", "", "bill58", "", "bill59", "", "bill60", "", "bill61", "", "bill62", "", "bill63", "", "bill64", "", "bill65", "", "bill66", "", "bill67", "", "bill68", "", "bill69", "", "bill70", "")

    End Sub

    ''' <summary>
    ''' Walks every row of daily in dedate order. Each debt or credit that is exactly "" or a single
    ''' space is passed to update_record31 with 0, one call per field, and the row is named by its
    ''' serial.
    ''' </summary>
    Public Sub tahdith80()
        Dim dataSet1 As New DataSet

        ' The ORDER BY only sets the sequence of update calls. Each call names its row by serial,
        ' so which rows change does not depend on the order.
        Dim strSQL1 = "select * from daily order by dedate"
        Dim data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        dataSet1 = New DataSet
        data_adapter1.Fill(dataSet1)
        ' kk1 is Rows.Count - 1, so an empty daily table gives -1 and the If below skips the loop.
        ' With 5 rows, j runs 0 to 4.
        Dim kk1 = dataSet1.Tables(0).Rows.Count - 1
        Dim data_row1 As DataRow
        ' debt and credit are Strings, so the checks below compare the cell values as text.
        Dim debt, credit As String
        Dim serial As Integer
        If kk1 >= 0 Then
            For j As Integer = 0 To kk1
                data_row1 = dataSet1.Tables(0).Rows(j)
                debt = data_row1.Item("debt")
                credit = data_row1.Item("credit")
                serial = data_row1.Item("serial")
                ' Only "" and exactly one space count as blank. "  " with two spaces, or "0.00",
                ' is left as it is. Or evaluates both sides here, which does no harm.
                If debt = "" Or debt = " " Then
                    ' Passes 0 with "serial" and the row's serial number as the last pair. A row
                    ' with both fields blank gets two separate calls, one per column.
                    update_record31("daily", "debt", 0, "serial", serial)
                End If
                If credit = "" Or credit = " " Then
                    update_record31("daily", "credit", 0, "serial", serial)
                End If

            Next
        End If
    End Sub


    '==============================================================
    Public Sub tahdith81()
        ' fixe_table27 receives 140 names on basics, bas151 to bas290.
        Call fixe_table27("basics", "bas151", "bas152", "bas153", "bas154", "bas155", "bas156", "bas157", "bas158", "bas159", "bas160", "bas161", "bas162", "bas163", "bas164", "bas165", "bas166", "bas167", "bas168", "bas169", "bas170", "bas171", "bas172", "bas173", "bas174", "bas175", "bas176", "bas177", "bas178", "bas179", "bas180", "bas181", "bas182", "bas183", "bas184", "bas185", "bas186", "bas187", "bas188", "bas189", "bas190", "bas191", "bas192", "bas193", "bas194", "bas195", "bas196", "bas197", "bas198", "bas199", "bas200", "bas201", "bas202", "bas203", "bas204", "bas205", "bas206", "bas207", "bas208", "bas209", "bas210", "bas211", "bas212", "bas213", "bas214", "bas215", "bas216", "bas217", "bas218", "bas219", "bas220", "bas221", "bas222", "bas223", "bas224", "bas225", "bas226", "bas227", "bas228", "bas229", "bas230", "bas231", "bas232", "bas233", "bas234", "bas235", "bas236", "bas237", "bas238", "bas239", "bas240", "bas241", "bas242", "bas243", "bas244", "bas245", "bas246", "bas247", "bas248", "bas249", "bas250", "bas251", "bas252", "bas253", "bas254", "bas255", "bas256", "bas257", "bas258", "bas259", "bas260", "bas261", "bas262", "bas263", "bas264", "bas265", "bas266", "bas267", "bas268", "bas269", "bas270", "bas271", "bas272", "bas273", "bas274", "bas275", "bas276", "bas277", "bas278", "bas279", "bas280", "bas281", "bas282", "bas283", "bas284", "bas285", "bas286", "bas287", "bas288", "bas289", "bas290")
        ' update_record42 pairs all 140 names with "". bas151 to bas158 and most of bas160 to
        ' bas191 get values again in tahdith82 to tahdith84, so those steps must run after this
        ' one for their values to be the last ones passed.
        Call update_record42("basics", "bas151", "", "bas152", "", "bas153", "", "bas154", "", "bas155", "", "bas156", "", "bas157", "", "bas158", "", "bas159", "", "bas160", "", "bas161", "", "bas162", "", "bas163", "", "bas164", "", "bas165", "", "bas166", "", "bas167", "", "bas168", "", "bas169", "", "bas170", "", "bas171", "", "bas172", "", "bas173", "", "bas174", "", "bas175", "", "bas176", "", "bas177", "", "bas178", "", "bas179", "", "bas180", "", "bas181", "", "bas182", "", "bas183", "", "bas184", "", "bas185", "", "bas186", "", "bas187", "", "bas188", "", "bas189", "", "bas190", "", "bas191", "", "bas192", "", "bas193", "", "bas194", "", "bas195", "", "bas196", "", "bas197", "", "bas198", "", "bas199", "", "bas200", "", "bas201", "", "bas202", "", "bas203", "", "bas204", "", "bas205", "", "bas206", "", "bas207", "", "bas208", "", "bas209", "", "bas210", "", "bas211", "", "bas212", "", "bas213", "", "bas214", "", "bas215", "", "bas216", "", "bas217", "", "bas218", "", "bas219", "", "bas220", "", "bas221", "", "bas222", "", "bas223", "", "bas224", "", "bas225", "", "bas226", "", "bas227", "", "bas228", "", "bas229", "", "bas230", "", "bas231", "", "bas232", "", "bas233", "", "bas234", "", "bas235", "", "bas236", "", "bas237", "", "bas238", "", "bas239", "", "bas240", "", "bas241", "", "bas242", "", "bas243", "", "bas244", "", "bas245", "", "bas246", "", "bas247", "", "bas248", "", "bas249", "", "bas250", "", "bas251", "", "bas252", "", "bas253", "", "bas254", "", "bas255", "", "bas256", "", "bas257", "", "bas258", "", "bas259", "", "bas260", "", "bas261", "", "bas262", "", "bas263", "", "bas264", "", "bas265", "", "bas266", "", "bas267", "", "bas268", "", "bas269", "", "bas270", "", "bas271", "", "bas272", "", "bas273", "", "bas274", "", "bas275", "", "bas276", "", "bas277", "", "bas278", "", "bas279", "", "bas280", "", "bas281", "", "bas282", "", "bas283", "", "bas284", "", "bas285", "", "bas286", "", "bas287", "", "bas288", "", "bas289", "", "bas290", "")
        ' treetable1's trem3 gets "int" before Fix_tre3 runs, the same routine that tahdith72
        ' calls on its own.
        Call ra_table("treetable1", "trem3", "int")
        Call Fix_tre3()

    End Sub


    '==============================================================
    Public Sub tahdith82()
        ' update_record27 again takes twelve pairs, bas147 to bas158. They form two runs of five
        ' values (40, 40, 5, Arial, 12), then bas157 and bas158 at 0. Every value is passed as a
        ' string, numbers included.
        Call update_record27("basics", "bas147", "40", "bas148", "40", "bas149", "5", "bas150", "Arial", "bas151", "12", "bas152", "40", "bas153", "40", "bas154", "5", "bas155", "Arial", "bas156", "12", "bas157", "0", "bas158", "0")
        ' trea10 goes to treetable before Fix_tre1_1 runs. treetable and treetable1 are different
        ' table names.
        Call ra_table("treetable", "trea10", "int")
        Call Fix_tre1_1()
    End Sub
    '==============================================================
    Public Sub tahdith83()
        ' update_recordrr1 gets 24 pairs on basics between bas160 and bas191, skipping bas162,
        ' bas163 and bas183 to bas188. tahdith84 sets bas162, bas163, bas183 and bas188. bas189
        ' takes the current value of bas42, read from outside this Sub, while every other value is
        ' a literal.
        Call update_recordrr1("basics", "bas160", "0", "bas161", "0", "bas164", "0", "bas165", "1", "bas166", "0", "bas167", "0", "bas168", "0", "bas169", "1", "bas170", "0", "bas171", "0", "bas172", "100", "bas173", "200", "bas174", "100", "bas175", "100", "bas176", "100", "bas177", "80", "bas178", "70", "bas179", "100", "bas180", "البيان", "bas181", "القياس", "bas182", "اللون", "bas189", bas42, "bas190", "0", "bas191", "0")
    End Sub
    '==============================================================
    Public Sub tahdith84()
        ' uc1 to uc45 on user_gaid go to fixe_tabler27 one name per call, and all 45 come before
        ' any of the update_record15 calls below.
        Call fixe_tabler27("user_gaid", "uc1")
        Call fixe_tabler27("user_gaid", "uc2")
        Call fixe_tabler27("user_gaid", "uc3")
        Call fixe_tabler27("user_gaid", "uc4")
        Call fixe_tabler27("user_gaid", "uc5")
        Call fixe_tabler27("user_gaid", "uc6")
        Call fixe_tabler27("user_gaid", "uc7")
        Call fixe_tabler27("user_gaid", "uc8")
        Call fixe_tabler27("user_gaid", "uc9")
        Call fixe_tabler27("user_gaid", "uc10")
        Call fixe_tabler27("user_gaid", "uc11")
        Call fixe_tabler27("user_gaid", "uc12")
        Call fixe_tabler27("user_gaid", "uc13")
        Call fixe_tabler27("user_gaid", "uc14")
        Call fixe_tabler27("user_gaid", "uc15")
        Call fixe_tabler27("user_gaid", "uc16")
        Call fixe_tabler27("user_gaid", "uc17")
        Call fixe_tabler27("user_gaid", "uc18")
        Call fixe_tabler27("user_gaid", "uc19")
        Call fixe_tabler27("user_gaid", "uc20")
        Call fixe_tabler27("user_gaid", "uc21")
        Call fixe_tabler27("user_gaid", "uc22")
        Call fixe_tabler27("user_gaid", "uc23")
        Call fixe_tabler27("user_gaid", "uc24")
        Call fixe_tabler27("user_gaid", "uc25")
        Call fixe_tabler27("user_gaid", "uc26")
        Call fixe_tabler27("user_gaid", "uc27")
        Call fixe_tabler27("user_gaid", "uc28")
        Call fixe_tabler27("user_gaid", "uc29")
        Call fixe_tabler27("user_gaid", "uc30")
        Call fixe_tabler27("user_gaid", "uc31")
        Call fixe_tabler27("user_gaid", "uc32")
        Call fixe_tabler27("user_gaid", "uc33")
        Call fixe_tabler27("user_gaid", "uc34")
        Call fixe_tabler27("user_gaid", "uc35")
        Call fixe_tabler27("user_gaid", "uc36")
        Call fixe_tabler27("user_gaid", "uc37")
        Call fixe_tabler27("user_gaid", "uc38")
        Call fixe_tabler27("user_gaid", "uc39")
        Call fixe_tabler27("user_gaid", "uc40")
        Call fixe_tabler27("user_gaid", "uc41")
        Call fixe_tabler27("user_gaid", "uc42")
        Call fixe_tabler27("user_gaid", "uc43")
        Call fixe_tabler27("user_gaid", "uc44")
        Call fixe_tabler27("user_gaid", "uc45")


        ' Each of the 45 columns is given "1". update_record15 takes a table, a column and one
        ' value, with no key argument.
        Call update_record15("user_gaid", "uc1", "1")
        Call update_record15("user_gaid", "uc2", "1")
        Call update_record15("user_gaid", "uc3", "1")
        Call update_record15("user_gaid", "uc4", "1")
        Call update_record15("user_gaid", "uc5", "1")
        Call update_record15("user_gaid", "uc6", "1")
        Call update_record15("user_gaid", "uc7", "1")
        Call update_record15("user_gaid", "uc8", "1")
        Call update_record15("user_gaid", "uc9", "1")
        Call update_record15("user_gaid", "uc10", "1")
        Call update_record15("user_gaid", "uc11", "1")
        Call update_record15("user_gaid", "uc12", "1")
        Call update_record15("user_gaid", "uc13", "1")
        Call update_record15("user_gaid", "uc14", "1")
        Call update_record15("user_gaid", "uc15", "1")
        Call update_record15("user_gaid", "uc16", "1")
        Call update_record15("user_gaid", "uc17", "1")
        Call update_record15("user_gaid", "uc18", "1")
        Call update_record15("user_gaid", "uc19", "1")
        Call update_record15("user_gaid", "uc20", "1")
        Call update_record15("user_gaid", "uc21", "1")
        Call update_record15("user_gaid", "uc22", "1")
        Call update_record15("user_gaid", "uc23", "1")
        Call update_record15("user_gaid", "uc24", "1")
        Call update_record15("user_gaid", "uc25", "1")
        Call update_record15("user_gaid", "uc26", "1")
        Call update_record15("user_gaid", "uc27", "1")
        Call update_record15("user_gaid", "uc28", "1")
        Call update_record15("user_gaid", "uc29", "1")
        Call update_record15("user_gaid", "uc30", "1")
        Call update_record15("user_gaid", "uc31", "1")
        Call update_record15("user_gaid", "uc32", "1")
        Call update_record15("user_gaid", "uc33", "1")
        Call update_record15("user_gaid", "uc34", "1")
        Call update_record15("user_gaid", "uc35", "1")
        Call update_record15("user_gaid", "uc36", "1")
        Call update_record15("user_gaid", "uc37", "1")
        Call update_record15("user_gaid", "uc38", "1")
        Call update_record15("user_gaid", "uc39", "1")
        Call update_record15("user_gaid", "uc40", "1")
        Call update_record15("user_gaid", "uc41", "1")
        Call update_record15("user_gaid", "uc42", "1")
        Call update_record15("user_gaid", "uc43", "1")
        Call update_record15("user_gaid", "uc44", "1")
        Call update_record15("user_gaid", "uc45", "1")


        ' These four basics values fill columns that tahdith83 leaves out. Three of them pair an
        ' Arabic label with a number after a hyphen, and the text, doubled spaces included, is
        ' passed exactly as written.
        Call update_record15("basics", "bas188", "نقدي")
        Call update_record15("basics", "bas163", "مبيعات  -1001")
        Call update_record15("basics", "bas183", "الحسم الممنوح  -1003")
        Call update_record15("basics", "bas162", "الصندوق  -131")

    End Sub
    '==============================================================
    Public Sub tahdith85()
        ' Step 85. tahdith89 inserts a row into drarador026, so this step must come first.
        Call insert_table026("drarador026")
    End Sub

    '==============================================================
    Public Sub tahdith86()
        ' Step 86. The table for drarador027 is set up before insert_photo_r runs on lib_add.
        Call insert_table_lib27("drarador027")
        Call insert_photo_r("lib_add")
    End Sub


    '==============================================================
    Public Sub tahdith87()
        ' trem32 on treetable1 is set to "3"; no step here passes that column to a column helper.
        Call update_record15("treetable1", "trem32", "3")
    End Sub
    '==============================================================
    Public Sub tahdith88()
        ' mklfa11 to mklfa20 take the same two passes as user_gaid in tahdith84: all ten names go
        ' to fixe_tabler27, then each gets "" from update_record15, and ddfd runs only after both
        ' passes.
        Call fixe_tabler27("mklfa", "mklfa11")
        Call fixe_tabler27("mklfa", "mklfa12")
        Call fixe_tabler27("mklfa", "mklfa13")
        Call fixe_tabler27("mklfa", "mklfa14")
        Call fixe_tabler27("mklfa", "mklfa15")
        Call fixe_tabler27("mklfa", "mklfa16")
        Call fixe_tabler27("mklfa", "mklfa17")
        Call fixe_tabler27("mklfa", "mklfa18")
        Call fixe_tabler27("mklfa", "mklfa19")
        Call fixe_tabler27("mklfa", "mklfa20")

        Call update_record15("mklfa", "mklfa11", "")
        Call update_record15("mklfa", "mklfa12", "")
        Call update_record15("mklfa", "mklfa13", "")
        Call update_record15("mklfa", "mklfa14", "")
        Call update_record15("mklfa", "mklfa15", "")
        Call update_record15("mklfa", "mklfa16", "")
        Call update_record15("mklfa", "mklfa17", "")
        Call update_record15("mklfa", "mklfa18", "")
        Call update_record15("mklfa", "mklfa19", "")
        Call update_record15("mklfa", "mklfa20", "")
        Call ddfd()
    End Sub

    '==============================================================
    Public Sub tahdith89()
        ' Step 89. Needs drarador026 from tahdith85. The row holds two names and "1", and every
        ' other value is empty.
        Call insert_record15("drarador026", "الرئيسي", "Main", "1", "", "", "", "", "", "", "", "", "", "", "", "")

    End Sub


    '==============================================================
    Public Sub tahdith90()
        ' Step 90. Three builders: drarador30 to 34, drarador35 to 39, and drarador40 to 42. These
        ' names use two digits, unlike drarador003 to drarador027 in the other steps.
        Call insert_table231_1("drarador30")
        Call insert_table231_1("drarador31")
        Call insert_table231_1("drarador32")
        Call insert_table231_1("drarador33")
        Call insert_table231_1("drarador34")
        Call insert_table231_2("drarador35")
        Call insert_table231_2("drarador36")
        Call insert_table231_2("drarador37")
        Call insert_table231_2("drarador38")
        Call insert_table231_2("drarador39")
        Call insert_table_u("drarador40")
        Call insert_table_u("drarador41")
        Call insert_table_u("drarador42")

    End Sub
    '==============================================================
    Public Sub tahdith91()
        ' bshow13 to bshow16 on bshow2 take the same two passes, fixe_tabler27 first and then
        ' update_record15 with "".
        Call fixe_tabler27("bshow2", "bshow13")
        Call fixe_tabler27("bshow2", "bshow14")
        Call fixe_tabler27("bshow2", "bshow15")
        Call fixe_tabler27("bshow2", "bshow16")

        Call update_record15("bshow2", "bshow13", "")
        Call update_record15("bshow2", "bshow14", "")
        Call update_record15("bshow2", "bshow15", "")
        Call update_record15("bshow2", "bshow16", "")
        '============================================================
        Call fixe_tabler27("drarador004", "taa51")
        Call fixe_tabler27("drarador004", "taa52")
        Call fixe_tabler27("drarador004", "taa53")
        Call fixe_tabler27("drarador004", "taa54")
        Call fixe_tabler27("drarador004", "taa55")
        Call fixe_tabler27("drarador004", "taa56")
        Call fixe_tabler27("drarador004", "taa57")
        Call fixe_tabler27("drarador004", "taa58")
        Call fixe_tabler27("drarador004", "taa59")
        Call fixe_tabler27("drarador004", "taa60")
        Call fixe_tabler27("drarador004", "taa61")
        Call fixe_tabler27("drarador004", "taa62")
        Call fixe_tabler27("drarador004", "taa63")
        Call fixe_tabler27("drarador004", "taa64")
        Call fixe_tabler27("drarador004", "taa65")
        Call fixe_tabler27("drarador004", "taa66")
        Call fixe_tabler27("drarador004", "taa67")
        Call fixe_tabler27("drarador004", "taa68")
        Call fixe_tabler27("drarador004", "taa69")
        Call fixe_tabler27("drarador004", "taa70")
        Call fixe_tabler27("drarador004", "taa71")
        Call fixe_tabler27("drarador004", "taa72")
        Call fixe_tabler27("drarador004", "taa73")
        Call fixe_tabler27("drarador004", "taa74")
        Call fixe_tabler27("drarador004", "taa75")
        Call fixe_tabler27("drarador004", "taa76")
        Call fixe_tabler27("drarador004", "taa77")
        Call fixe_tabler27("drarador004", "taa78")
        Call fixe_tabler27("drarador004", "taa79")
        Call fixe_tabler27("drarador004", "taa80")
        Call fixe_tabler27("drarador004", "taa81")
        Call fixe_tabler27("drarador004", "taa82")
        Call fixe_tabler27("drarador004", "taa83")
        Call fixe_tabler27("drarador004", "taa84")
        Call fixe_tabler27("drarador004", "taa85")
        Call fixe_tabler27("drarador004", "taa86")
        Call fixe_tabler27("drarador004", "taa87")
        Call fixe_tabler27("drarador004", "taa88")
        Call fixe_tabler27("drarador004", "taa89")
        Call fixe_tabler27("drarador004", "taa90")
        Call fixe_tabler27("drarador004", "taa91")
        Call fixe_tabler27("drarador004", "taa92")
        Call fixe_tabler27("drarador004", "taa93")
        Call fixe_tabler27("drarador004", "taa94")
        Call fixe_tabler27("drarador004", "taa95")
        Call fixe_tabler27("drarador004", "taa96")
        Call fixe_tabler27("drarador004", "taa97")
        Call fixe_tabler27("drarador004", "taa98")
        Call fixe_tabler27("drarador004", "taa99")
        Call fixe_tabler27("drarador004", "taa100")


        ' These fifty update_record15 calls match the list above one for one. Adding a column to
        ' one pass without the other leaves that column out of step.
        Call update_record15("drarador004", "taa51", "")
        Call update_record15("drarador004", "taa52", "")
        Call update_record15("drarador004", "taa53", "")
        Call update_record15("drarador004", "taa54", "")
        Call update_record15("drarador004", "taa55", "")
        Call update_record15("drarador004", "taa56", "")
        Call update_record15("drarador004", "taa57", "")
        Call update_record15("drarador004", "taa58", "")
        Call update_record15("drarador004", "taa59", "")
        Call update_record15("drarador004", "taa60", "")
        Call update_record15("drarador004", "taa61", "")
        Call update_record15("drarador004", "taa62", "")
        Call update_record15("drarador004", "taa63", "")
        Call update_record15("drarador004", "taa64", "")
        Call update_record15("drarador004", "taa65", "")
        Call update_record15("drarador004", "taa66", "")
        Call update_record15("drarador004", "taa67", "")
        Call update_record15("drarador004", "taa68", "")
        Call update_record15("drarador004", "taa69", "")
        Call update_record15("drarador004", "taa70", "")
        Call update_record15("drarador004", "taa71", "")
        Call update_record15("drarador004", "taa72", "")
        Call update_record15("drarador004", "taa73", "")
        Call update_record15("drarador004", "taa74", "")
        Call update_record15("drarador004", "taa75", "")
        Call update_record15("drarador004", "taa76", "")
        Call update_record15("drarador004", "taa77", "")
        Call update_record15("drarador004", "taa78", "")
        Call update_record15("drarador004", "taa79", "")
        Call update_record15("drarador004", "taa80", "")
        Call update_record15("drarador004", "taa81", "")
        Call update_record15("drarador004", "taa82", "")
        Call update_record15("drarador004", "taa83", "")
        Call update_record15("drarador004", "taa84", "")
        Call update_record15("drarador004", "taa85", "")
        Call update_record15("drarador004", "taa86", "")
        Call update_record15("drarador004", "taa87", "")
        Call update_record15("drarador004", "taa88", "")
        Call update_record15("drarador004", "taa89", "")
        Call update_record15("drarador004", "taa90", "")
        Call update_record15("drarador004", "taa91", "")
        Call update_record15("drarador004", "taa92", "")
        Call update_record15("drarador004", "taa93", "")
        Call update_record15("drarador004", "taa94", "")
        Call update_record15("drarador004", "taa95", "")
        Call update_record15("drarador004", "taa96", "")
        Call update_record15("drarador004", "taa97", "")
        Call update_record15("drarador004", "taa98", "")
        Call update_record15("drarador004", "taa99", "")
        Call update_record15("drarador004", "taa100", "")


    End Sub

    '==============================================================
    Public Sub tahdith92()

        ' These are two single values on tables that no step here builds: drarador013's taa03 gets
        ' "1" and drarador012's taa88 gets "0".
        Call update_record15("drarador013", "taa03", "1")
        Call update_record15("drarador012", "taa88", "0")


    End Sub

End Module
