' Copies rows 0 through da1 of the first table in the shared data_set1 into a table named by the
' caller's name plus "10", making one insert_record4 call per row. Before calling, the
' module-level da1 must hold the last row index to copy and data_set1 must be filled. The shared
' strings b56, b34 and b12 choose between two argument layouts: one blanks the photo through note
' columns and the other carries them over from the row. In both layouts the trailing arguments are
' a run of "0" strings.
Imports System.Data.OleDb
Imports System.Net.Mail
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SqlClient

Partial Module Module3
    ''' <summary>
    ''' name1 is only a prefix: every insert goes to name1 &amp; "10", so a call with "tree" targets
    ''' "tree10".
    ''' </summary>
    Public Sub insert_treetable1(ByVal name1 As String)
        ' da1 is an inclusive last index, not a count, so -1 means nothing to copy and skips the
        ' loop. A value at or above the row count makes Rows.Item throw when the loop reaches that
        ' index.
        If da1 >= 0 Then
            ' The bound is read once, when the loop starts. With da1 = 2, rows 0, 1 and 2 are
            ' inserted.
            For ii = 0 To da1
                ' data_row1 is module-level, so each pass overwrites it, and after the loop it
                ' still points at row da1. Every column read below goes through CStr, which throws
                ' on DBNull, so a null in any copied column stops the loop partway and leaves the
                ' earlier rows already inserted.
                data_row1 = data_set1.Tables(0).Rows.Item(ii)
                ' These are string comparisons, not numeric ones, and they are only equivalent
                ' when the values are two-digit, zero-padded codes. "01" and "02" pass, but "1"
                ' fails because '1' sorts after '0', and "10" also fails.
                If b56 <= "02" Then
                    If b34 <= "04" Then
                        If b12 <= "04" Then
                            ' This is the only layout that sends empty strings in place of photo,
                            ' mod, size, color, from_in, shr and note. It is used only when all
                            ' three codes are low, for example b56 "02", b34 "04" and b12 "03".
                            insert_record4(name1 & "10", CStr(data_row1("mnumber")), CStr(data_row1("mname")), CStr(data_row1("mprime")), CStr(data_row1("mcom")), CStr(data_row1("mfraction")), CStr(data_row1("flength")), CStr(data_row1("mchek")), CStr(data_row1("unite1")), CStr(data_row1("unite2")), CStr(data_row1("sub1")), CStr(data_row1("unite3")), CStr(data_row1("sub2")), CStr(data_row1("pricing")), CStr(data_row1("pro_kind")), CStr(data_row1("pro1")), CStr(data_row1("pro2")), CStr(data_row1("pro3")), CStr(data_row1("pro4")), CStr(data_row1("pro5")), CStr(data_row1("pro6")), CStr(data_row1("use_kind")), CStr(data_row1("conk1")), CStr(data_row1("grok1")), CStr(data_row1("sailk1")), CStr(data_row1("conk2")), CStr(data_row1("grok2")), CStr(data_row1("sailk2")), CStr(data_row1("conk3")), CStr(data_row1("grok3")), CStr(data_row1("sailk3")), CStr(data_row1("conk4")), CStr(data_row1("grok4")), CStr(data_row1("sailk4")), CStr(data_row1("conk5")), CStr(data_row1("grok5")), CStr(data_row1("sailk5")), CStr(data_row1("conk6")), CStr(data_row1("grok6")), CStr(data_row1("sailk6")), CStr(data_row1("ulimit")), CStr(data_row1("llimit")), CStr(data_row1("discount")), CStr(data_row1("last_mer")), CStr(data_row1("cos_num")), "", "", "", "", "", "", "", CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0))
                        Else
                            ' This is reached when b56 and b34 pass but b12 is above "04". For
                            ' example, with "02", "03" and "05" the full row, including the photo
                            ' through note columns, is copied.
                            insert_record4(name1 & "10", CStr(data_row1("mnumber")), CStr(data_row1("mname")), CStr(data_row1("mprime")), CStr(data_row1("mcom")), CStr(data_row1("mfraction")), CStr(data_row1("flength")), CStr(data_row1("mchek")), CStr(data_row1("unite1")), CStr(data_row1("unite2")), CStr(data_row1("sub1")), CStr(data_row1("unite3")), CStr(data_row1("sub2")), CStr(data_row1("pricing")), CStr(data_row1("pro_kind")), CStr(data_row1("pro1")), CStr(data_row1("pro2")), CStr(data_row1("pro3")), CStr(data_row1("pro4")), CStr(data_row1("pro5")), CStr(data_row1("pro6")), CStr(data_row1("use_kind")), CStr(data_row1("conk1")), CStr(data_row1("grok1")), CStr(data_row1("sailk1")), CStr(data_row1("conk2")), CStr(data_row1("grok2")), CStr(data_row1("sailk2")), CStr(data_row1("conk3")), CStr(data_row1("grok3")), CStr(data_row1("sailk3")), CStr(data_row1("conk4")), CStr(data_row1("grok4")), CStr(data_row1("sailk4")), CStr(data_row1("conk5")), CStr(data_row1("grok5")), CStr(data_row1("sailk5")), CStr(data_row1("conk6")), CStr(data_row1("grok6")), CStr(data_row1("sailk6")), CStr(data_row1("ulimit")), CStr(data_row1("llimit")), CStr(data_row1("discount")), CStr(data_row1("last_mer")), CStr(data_row1("cos_num")), CStr(data_row1("photo")), CStr(data_row1("mod")), CStr(data_row1("size")), CStr(data_row1("color")), CStr(data_row1("from_in")), CStr(data_row1("shr")), CStr(data_row1("note")), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0))
                        End If
                    Else
                        ' This layout is the same as the b12 branch above, and it is used whenever
                        ' b34 is above "04" while b56 passes.
                        insert_record4(name1 & "10", CStr(data_row1("mnumber")), CStr(data_row1("mname")), CStr(data_row1("mprime")), CStr(data_row1("mcom")), CStr(data_row1("mfraction")), CStr(data_row1("flength")), CStr(data_row1("mchek")), CStr(data_row1("unite1")), CStr(data_row1("unite2")), CStr(data_row1("sub1")), CStr(data_row1("unite3")), CStr(data_row1("sub2")), CStr(data_row1("pricing")), CStr(data_row1("pro_kind")), CStr(data_row1("pro1")), CStr(data_row1("pro2")), CStr(data_row1("pro3")), CStr(data_row1("pro4")), CStr(data_row1("pro5")), CStr(data_row1("pro6")), CStr(data_row1("use_kind")), CStr(data_row1("conk1")), CStr(data_row1("grok1")), CStr(data_row1("sailk1")), CStr(data_row1("conk2")), CStr(data_row1("grok2")), CStr(data_row1("sailk2")), CStr(data_row1("conk3")), CStr(data_row1("grok3")), CStr(data_row1("sailk3")), CStr(data_row1("conk4")), CStr(data_row1("grok4")), CStr(data_row1("sailk4")), CStr(data_row1("conk5")), CStr(data_row1("grok5")), CStr(data_row1("sailk5")), CStr(data_row1("conk6")), CStr(data_row1("grok6")), CStr(data_row1("sailk6")), CStr(data_row1("ulimit")), CStr(data_row1("llimit")), CStr(data_row1("discount")), CStr(data_row1("last_mer")), CStr(data_row1("cos_num")), CStr(data_row1("photo")), CStr(data_row1("mod")), CStr(data_row1("size")), CStr(data_row1("color")), CStr(data_row1("from_in")), CStr(data_row1("shr")), CStr(data_row1("note")), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0))
                    End If
                Else
                    ' This is the same full-row layout, and it is used whenever b56 is above "02",
                    ' whatever b34 and b12 hold.
                    insert_record4(name1 & "10", CStr(data_row1("mnumber")), CStr(data_row1("mname")), CStr(data_row1("mprime")), CStr(data_row1("mcom")), CStr(data_row1("mfraction")), CStr(data_row1("flength")), CStr(data_row1("mchek")), CStr(data_row1("unite1")), CStr(data_row1("unite2")), CStr(data_row1("sub1")), CStr(data_row1("unite3")), CStr(data_row1("sub2")), CStr(data_row1("pricing")), CStr(data_row1("pro_kind")), CStr(data_row1("pro1")), CStr(data_row1("pro2")), CStr(data_row1("pro3")), CStr(data_row1("pro4")), CStr(data_row1("pro5")), CStr(data_row1("pro6")), CStr(data_row1("use_kind")), CStr(data_row1("conk1")), CStr(data_row1("grok1")), CStr(data_row1("sailk1")), CStr(data_row1("conk2")), CStr(data_row1("grok2")), CStr(data_row1("sailk2")), CStr(data_row1("conk3")), CStr(data_row1("grok3")), CStr(data_row1("sailk3")), CStr(data_row1("conk4")), CStr(data_row1("grok4")), CStr(data_row1("sailk4")), CStr(data_row1("conk5")), CStr(data_row1("grok5")), CStr(data_row1("sailk5")), CStr(data_row1("conk6")), CStr(data_row1("grok6")), CStr(data_row1("sailk6")), CStr(data_row1("ulimit")), CStr(data_row1("llimit")), CStr(data_row1("discount")), CStr(data_row1("last_mer")), CStr(data_row1("cos_num")), CStr(data_row1("photo")), CStr(data_row1("mod")), CStr(data_row1("size")), CStr(data_row1("color")), CStr(data_row1("from_in")), CStr(data_row1("shr")), CStr(data_row1("note")), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0))
                End If
            Next ii
        End If
    End Sub
End Module
