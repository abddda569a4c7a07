' Holds one-off update routines that rewrite stored settings and derived columns through shared
' helper calls. tahdith151, tahdith154 and tahdith155 write fixed values. tahdith152 first passes
' 42 bill2 column names, bill71 to bill112, to fixe_tabler29 and then writes an empty string to
' each one. tahdith153 and tahdith156 read rows, derive one value per row and write it back: a
' taa23 status for each libraa03 record, and a bill45 flag marking the first bill2 row of each
' bnumber. Both reuse variables declared outside these methods, including the loop counter fori,
' so other code using those names sees the values they leave behind.
Imports AxSHDocVw
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Partial Module Module3
    ''' <summary>
    ''' Writes 165 drarador014 settings, taa480 to taa644, as 15 blocks of 11 with the same values in
    ''' each block: 0, 30, 10, 30, 30, Arial, 12, 0, 0, 0, 1. Block n starts at taa480 + 11 × n, so
    ''' the last block starts at taa634 and ends at taa644.
    ''' </summary>
    Public Sub tahdith151()
        ' No Try guards these calls, so if one throws, the exception reaches the caller and every
        ' later setting in the sequence stays unwritten. All values are passed as strings, the
        ' numbers included.
        update_record15("drarador014", "taa480", "0")
        update_record15("drarador014", "taa481", "30")
        update_record15("drarador014", "taa482", "10")
        update_record15("drarador014", "taa483", "30")
        update_record15("drarador014", "taa484", "30")
        update_record15("drarador014", "taa485", "Arial")
        update_record15("drarador014", "taa486", "12")
        update_record15("drarador014", "taa487", "0")
        update_record15("drarador014", "taa488", "0")
        update_record15("drarador014", "taa489", "0")
        update_record15("drarador014", "taa490", "1")
        update_record15("drarador014", "taa491", "0")
        update_record15("drarador014", "taa492", "30")
        update_record15("drarador014", "taa493", "10")
        update_record15("drarador014", "taa494", "30")
        update_record15("drarador014", "taa495", "30")
        update_record15("drarador014", "taa496", "Arial")
        update_record15("drarador014", "taa497", "12")
        update_record15("drarador014", "taa498", "0")
        update_record15("drarador014", "taa499", "0")
        update_record15("drarador014", "taa500", "0")
        update_record15("drarador014", "taa501", "1")
        update_record15("drarador014", "taa502", "0")
        update_record15("drarador014", "taa503", "30")
        update_record15("drarador014", "taa504", "10")
        update_record15("drarador014", "taa505", "30")
        update_record15("drarador014", "taa506", "30")
        update_record15("drarador014", "taa507", "Arial")
        update_record15("drarador014", "taa508", "12")
        update_record15("drarador014", "taa509", "0")
        update_record15("drarador014", "taa510", "0")
        update_record15("drarador014", "taa511", "0")
        update_record15("drarador014", "taa512", "1")
        update_record15("drarador014", "taa513", "0")
        update_record15("drarador014", "taa514", "30")
        update_record15("drarador014", "taa515", "10")
        update_record15("drarador014", "taa516", "30")
        update_record15("drarador014", "taa517", "30")
        update_record15("drarador014", "taa518", "Arial")
        update_record15("drarador014", "taa519", "12")
        update_record15("drarador014", "taa520", "0")
        update_record15("drarador014", "taa521", "0")
        update_record15("drarador014", "taa522", "0")
        update_record15("drarador014", "taa523", "1")
        update_record15("drarador014", "taa524", "0")
        update_record15("drarador014", "taa525", "30")
        update_record15("drarador014", "taa526", "10")
        update_record15("drarador014", "taa527", "30")
        update_record15("drarador014", "taa528", "30")
        update_record15("drarador014", "taa529", "Arial")
        update_record15("drarador014", "taa530", "12")
        update_record15("drarador014", "taa531", "0")
        update_record15("drarador014", "taa532", "0")
        update_record15("drarador014", "taa533", "0")
        update_record15("drarador014", "taa534", "1")
        update_record15("drarador014", "taa535", "0")
        update_record15("drarador014", "taa536", "30")
        update_record15("drarador014", "taa537", "10")
        update_record15("drarador014", "taa538", "30")
        update_record15("drarador014", "taa539", "30")
        update_record15("drarador014", "taa540", "Arial")
        update_record15("drarador014", "taa541", "12")
        update_record15("drarador014", "taa542", "0")
        update_record15("drarador014", "taa543", "0")
        update_record15("drarador014", "taa544", "0")
        update_record15("drarador014", "taa545", "1")
        update_record15("drarador014", "taa546", "0")
        update_record15("drarador014", "taa547", "30")
        update_record15("drarador014", "taa548", "10")
        update_record15("drarador014", "taa549", "30")
        update_record15("drarador014", "taa550", "30")
        update_record15("drarador014", "taa551", "Arial")
        update_record15("drarador014", "taa552", "12")
        update_record15("drarador014", "taa553", "0")
        update_record15("drarador014", "taa554", "0")
        update_record15("drarador014", "taa555", "0")
        update_record15("drarador014", "taa556", "1")
        update_record15("drarador014", "taa557", "0")
        update_record15("drarador014", "taa558", "30")
        update_record15("drarador014", "taa559", "10")
        update_record15("drarador014", "taa560", "30")
        update_record15("drarador014", "taa561", "30")
        update_record15("drarador014", "taa562", "Arial")
        update_record15("drarador014", "taa563", "12")
        update_record15("drarador014", "taa564", "0")
        update_record15("drarador014", "taa565", "0")
        update_record15("drarador014", "taa566", "0")
        update_record15("drarador014", "taa567", "1")
        update_record15("drarador014", "taa568", "0")
        update_record15("drarador014", "taa569", "30")
        update_record15("drarador014", "taa570", "10")
        update_record15("drarador014", "taa571", "30")
        update_record15("drarador014", "taa572", "30")
        update_record15("drarador014", "taa573", "Arial")
        update_record15("drarador014", "taa574", "12")
        update_record15("drarador014", "taa575", "0")
        update_record15("drarador014", "taa576", "0")
        update_record15("drarador014", "taa577", "0")
        update_record15("drarador014", "taa578", "1")
        update_record15("drarador014", "taa579", "0")
        update_record15("drarador014", "taa580", "30")
        update_record15("drarador014", "taa581", "10")
        update_record15("drarador014", "taa582", "30")
        update_record15("drarador014", "taa583", "30")
        update_record15("drarador014", "taa584", "Arial")
        update_record15("drarador014", "taa585", "12")
        update_record15("drarador014", "taa586", "0")
        update_record15("drarador014", "taa587", "0")
        update_record15("drarador014", "taa588", "0")
        update_record15("drarador014", "taa589", "1")
        update_record15("drarador014", "taa590", "0")
        update_record15("drarador014", "taa591", "30")
        update_record15("drarador014", "taa592", "10")
        update_record15("drarador014", "taa593", "30")
        update_record15("drarador014", "taa594", "30")
        update_record15("drarador014", "taa595", "Arial")
        update_record15("drarador014", "taa596", "12")
        update_record15("drarador014", "taa597", "0")
        update_record15("drarador014", "taa598", "0")
        update_record15("drarador014", "taa599", "0")
        update_record15("drarador014", "taa600", "1")
        update_record15("drarador014", "taa601", "0")
        update_record15("drarador014", "taa602", "30")
        update_record15("drarador014", "taa603", "10")
        update_record15("drarador014", "taa604", "30")
        update_record15("drarador014", "taa605", "30")
        update_record15("drarador014", "taa606", "Arial")
        update_record15("drarador014", "taa607", "12")
        update_record15("drarador014", "taa608", "0")
        update_record15("drarador014", "taa609", "0")
        update_record15("drarador014", "taa610", "0")
        update_record15("drarador014", "taa611", "1")
        update_record15("drarador014", "taa612", "0")
        update_record15("drarador014", "taa613", "30")
        update_record15("drarador014", "taa614", "10")
        update_record15("drarador014", "taa615", "30")
        update_record15("drarador014", "taa616", "30")
        update_record15("drarador014", "taa617", "Arial")
        update_record15("drarador014", "taa618", "12")
        update_record15("drarador014", "taa619", "0")
        update_record15("drarador014", "taa620", "0")
        update_record15("drarador014", "taa621", "0")
        update_record15("drarador014", "taa622", "1")
        update_record15("drarador014", "taa623", "0")
        update_record15("drarador014", "taa624", "30")
        update_record15("drarador014", "taa625", "10")
        update_record15("drarador014", "taa626", "30")
        update_record15("drarador014", "taa627", "30")
        update_record15("drarador014", "taa628", "Arial")
        update_record15("drarador014", "taa629", "12")
        update_record15("drarador014", "taa630", "0")
        update_record15("drarador014", "taa631", "0")
        update_record15("drarador014", "taa632", "0")
        update_record15("drarador014", "taa633", "1")
        update_record15("drarador014", "taa634", "0")
        update_record15("drarador014", "taa635", "30")
        update_record15("drarador014", "taa636", "10")
        update_record15("drarador014", "taa637", "30")
        update_record15("drarador014", "taa638", "30")
        update_record15("drarador014", "taa639", "Arial")
        update_record15("drarador014", "taa640", "12")
        update_record15("drarador014", "taa641", "0")
        update_record15("drarador014", "taa642", "0")
        update_record15("drarador014", "taa643", "0")
        update_record15("drarador014", "taa644", "1")
    End Sub
    ''' <summary>
    ''' Runs two passes over the same 42 bill2 columns, bill71 through bill112, so every column goes
    ''' through fixe_tabler29 before any of them is given a value. As in tahdith151 there is no Try,
    ''' so a failure in the first pass also skips the whole second pass.
    ''' </summary>
    Public Sub tahdith152()

        fixe_tabler29("bill2", "bill71")
        fixe_tabler29("bill2", "bill72")
        fixe_tabler29("bill2", "bill73")
        fixe_tabler29("bill2", "bill74")
        fixe_tabler29("bill2", "bill75")
        fixe_tabler29("bill2", "bill76")
        fixe_tabler29("bill2", "bill77")
        fixe_tabler29("bill2", "bill78")
        fixe_tabler29("bill2", "bill79")
        fixe_tabler29("bill2", "bill80")
        fixe_tabler29("bill2", "bill81")
        fixe_tabler29("bill2", "bill82")
        fixe_tabler29("bill2", "bill83")
        fixe_tabler29("bill2", "bill84")
        fixe_tabler29("bill2", "bill85")
        fixe_tabler29("bill2", "bill86")
        fixe_tabler29("bill2", "bill87")
        fixe_tabler29("bill2", "bill88")
        fixe_tabler29("bill2", "bill89")
        fixe_tabler29("bill2", "bill90")
        fixe_tabler29("bill2", "bill91")
        fixe_tabler29("bill2", "bill92")
        fixe_tabler29("bill2", "bill93")
        fixe_tabler29("bill2", "bill94")
        fixe_tabler29("bill2", "bill95")
        fixe_tabler29("bill2", "bill96")
        fixe_tabler29("bill2", "bill97")
        fixe_tabler29("bill2", "bill98")
        fixe_tabler29("bill2", "bill99")
        fixe_tabler29("bill2", "bill100")
        fixe_tabler29("bill2", "bill101")
        fixe_tabler29("bill2", "bill102")
        fixe_tabler29("bill2", "bill103")
        fixe_tabler29("bill2", "bill104")
        fixe_tabler29("bill2", "bill105")
        fixe_tabler29("bill2", "bill106")
        fixe_tabler29("bill2", "bill107")
        fixe_tabler29("bill2", "bill108")
        fixe_tabler29("bill2", "bill109")
        fixe_tabler29("bill2", "bill110")
        fixe_tabler29("bill2", "bill111")
        fixe_tabler29("bill2", "bill112")

        ' Second pass: each column gets an empty string, in the same order as the first pass.
        update_record15("bill2", "bill71", "")
        update_record15("bill2", "bill72", "")
        update_record15("bill2", "bill73", "")
        update_record15("bill2", "bill74", "")
        update_record15("bill2", "bill75", "")
        update_record15("bill2", "bill76", "")
        update_record15("bill2", "bill77", "")
        update_record15("bill2", "bill78", "")
        update_record15("bill2", "bill79", "")
        update_record15("bill2", "bill80", "")
        update_record15("bill2", "bill81", "")
        update_record15("bill2", "bill82", "")
        update_record15("bill2", "bill83", "")
        update_record15("bill2", "bill84", "")
        update_record15("bill2", "bill85", "")
        update_record15("bill2", "bill86", "")
        update_record15("bill2", "bill87", "")
        update_record15("bill2", "bill88", "")
        update_record15("bill2", "bill89", "")
        update_record15("bill2", "bill90", "")
        update_record15("bill2", "bill91", "")
        update_record15("bill2", "bill92", "")
        update_record15("bill2", "bill93", "")
        update_record15("bill2", "bill94", "")
        update_record15("bill2", "bill95", "")
        update_record15("bill2", "bill96", "")
        update_record15("bill2", "bill97", "")
        update_record15("bill2", "bill98", "")
        update_record15("bill2", "bill99", "")
        update_record15("bill2", "bill100", "")
        update_record15("bill2", "bill101", "")
        update_record15("bill2", "bill102", "")
        update_record15("bill2", "bill103", "")
        update_record15("bill2", "bill104", "")
        update_record15("bill2", "bill105", "")
        update_record15("bill2", "bill106", "")
        update_record15("bill2", "bill107", "")
        update_record15("bill2", "bill108", "")
        update_record15("bill2", "bill109", "")
        update_record15("bill2", "bill110", "")
        update_record15("bill2", "bill111", "")
        update_record15("bill2", "bill112", "")
    End Sub

    ''' <summary>
    ''' For each libraa03 row, sets taa23 from the drarador34 rows whose taa03 equals its taa01. The
    ''' value is 2 when the last of those rows has the fixed closed-report text in taa28, and 1
    ''' otherwise. One drarador34 query runs per libraa03 row.
    ''' </summary>
    Public Sub tahdith153()

        Try
            ' Ordering by taa01 only fixes the visit order. Each record is updated on its own, so
            ' the order matters only when an error stops the loop part way through.
            strSQL3 = "select * from libraa03 order by taa01"
            ' data_adapter3 and data_set3 are not declared in this method, so the new adapter and
            ' DataSet replace whatever they held before.
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' Count - 1 is the last row index. With an empty libraa03 it is -1, so the loop body
            ' never runs and nothing is written.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' fori is not declared here, and tahdith156 uses the same name for its own loop.
            For fori = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(fori)
                ' Sorting by taa18 makes index kk2 below the row with the highest taa18. That row
                ' is the only one whose taa28 decides the result.
                strSQL2 = "select * from drarador34 where taa03 = @taa03 order by taa18"
                ' A fresh adapter and DataSet for each record keep the previous record's rows out
                ' of this record's count.
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                ' The key is converted to text with ToString and passed as a parameter, not
                ' spliced into the SQL string.
                data_adapter2.SelectCommand.Parameters.AddWithValue("@taa03", data_row3("taa01").ToString())
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' A record with no drarador34 rows still gets taa23 = 1, so every libraa03 row
                ' visited ends with 1 or 2.
                If kk2 >= 0 Then
                    ' Example: a record has three matching rows, and only the first and second
                    ' carry the closed text. The third row decides, so taa23 becomes 1. If the
                    ' third carries the text, taa23 becomes 2 whatever the other two hold.
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    If data_row2("taa28") = "تقرير مغلق" Then
                        ' The record's own taa01 value is passed with the taa01 column name. It is
                        ' the same value the drarador34 query matched against taa03.
                        update_record20("libraa03", "taa23", "2", "taa01", data_row3("taa01"))
                    Else
                        update_record20("libraa03", "taa23", "1", "taa01", data_row3("taa01"))
                    End If
                Else
                    update_record20("libraa03", "taa23", "1", "taa01", data_row3("taa01"))
                End If
            Next
        Catch ex As Exception
            ' Any exception ends the whole loop. Records already visited keep their new taa23,
            ' later ones keep their old value, and the code A4126 tells this message apart from
            ' the A4175 shown by tahdith156.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4126")
        End Try

    End Sub

    ''' <summary>
    ''' Writes two fixed values into basics: 10 for sushow and 2 for sdshow. Like the other
    ''' fixed-value routines, it has no error handling of its own.
    ''' </summary>
    Public Sub tahdith154()
        update_record15("basics", "sushow", "10")
        update_record15("basics", "sdshow", "2")
    End Sub

    ''' <summary>
    ''' Clears reselbox and sets bas414 in basics1, then writes two bill2 columns. Both
    ''' update_record31 calls pass bill31 and 1, the same bill31 value tahdith156 selects on. bill40
    ''' gets an Arabic label and bill56 gets the English text Main.
    ''' </summary>
    Public Sub tahdith155()
        update_record15("basics", "reselbox", "")
        update_record15("basics1", "bas414", "محلي")

        update_record31("bill2", "bill40", "الرئيسي", "bill31", 1)

        update_record31("bill2", "bill56", "Main", "bill31", 1)
    End Sub
    ''' <summary>
    ''' Marks the first bill2 row of each bnumber group with bill45 = 1 and every other row of that
    ''' group with 0. Only rows whose bill31 is 1 are considered.
    ''' </summary>
    Public Sub tahdith156()
        Try
            Dim ser As Integer
            Dim ser1 As Integer
            ' Sorting by bnumber and then serial keeps each group together with its lowest serial
            ' first. That order is what makes the first row met in a group the one that gets 1.
            strSQL1 = "select * from bill2 where bill31 = '1' order by bnumber, serial"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For fori = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(fori)
                ' The first row always opens a group. From here on, ser1 holds the bnumber of the
                ' group being walked.
                If fori = 0 Then
                    ' bnumber is converted to Integer on assignment. A null or non-numeric value
                    ' raises an exception, which ends the loop in the Catch below.
                    ser = data_row1("bnumber")
                    ser1 = ser
                    update_record16("bill2", "serial", data_row1("serial"), "bill45", "1")
                Else
                    ser = data_row1("bnumber")
                    ' Example: rows (bnumber 5, serial 10), (5, 11) and (6, 12) get bill45 values
                    ' 1, 0 and 1. Serial 11 matches ser1 = 5, and serial 12 moves ser1 to 6.
                    If ser = ser1 Then
                        update_record16("bill2", "serial", data_row1("serial"), "bill45", "0")
                    ElseIf ser <> ser1 Then
                        ser1 = ser

                        update_record16("bill2", "serial", data_row1("serial"), "bill45", "1")
                    End If
                End If
            Next
        Catch ex As Exception
            ' An error stops the marking part way through. Rows before it have new bill45 values,
            ' and rows after it keep their old ones.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4175")
        End Try
    End Sub
End Module
