' Copies rows 0 through da1 of the first table in data_set1 into a target named by the caller's
' name with "10" appended, passing each row's columns one by one to an insert routine. Both
' routines read the shared module state da1, data_set1 and data_row1, so the data set must be
' loaded and da1 set before either is called. insert_treetable3 first normalises the pro, conk,
' grok, sailk and cos_num columns in place and then calls insert_record4. insert_treetable31
' passes the values unchanged to insert_record411, followed by a run of empty strings.
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Data.OleDb
Imports System.Data.DataTableReader
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.ComponentModel.ByteConverter
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar.ButtonX
Imports System.Net.WebRequestMethods
Imports System.Windows.Forms.ButtonBase
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.CompilerServices.RuntimeHelpers
Imports System.Security.Cryptography.X509Certificates


Partial Module Module3

    ''' <summary>
    ''' name1 is only a prefix: the target passed on is name1 &amp; "10", so a name1 of "items"
    ''' writes through insert_record4 to "items10".
    ''' </summary>
    Sub insert_treetable3(name1 As String)


        ' da1 is read as the index of the last row to copy, so a value of -1 or lower skips the
        ' loop and inserts nothing, while 0 copies one row.
        If da1 >= 0 Then

            ' The loop bound is da1, not the table's row count, so da1 must not exceed Rows.Count
            ' - 1 or Rows(ii) fails on the first missing index.
            For ii = 0 To da1


                ' data_row1 refers to the row inside data_set1 itself, so the assignments below
                ' change the data set's contents, not just the values sent to insert_record4.
                data_row1 = data_set1.Tables(0).Rows(ii)

                ' Val reads the leading number in the text and returns 0 when there is none. A
                ' value such as "3abc" becomes 3 and is then formatted with the module-level
                ' format held in count. A value such as "abc" or "0" takes the else branch and is
                ' stored as plain 0 rather than being formatted.
                If Val(data_row1("pro1")) <> 0 Then
                    data_row1("pro1") = Format(Val(data_row1("pro1")), count)
                Else
                    data_row1("pro1") = 0
                End If
                If Val(data_row1("pro2")) <> 0 Then
                    data_row1("pro2") = Format(Val(data_row1("pro2")), count)
                Else
                    data_row1("pro2") = 0
                End If
                If Val(data_row1("pro3")) <> 0 Then
                    data_row1("pro3") = Format(Val(data_row1("pro3")), count)
                Else
                    data_row1("pro3") = 0
                End If
                If Val(data_row1("pro4")) <> 0 Then
                    data_row1("pro4") = Format(Val(data_row1("pro4")), count)
                Else
                    data_row1("pro4") = 0
                End If
                If Val(data_row1("pro5")) <> 0 Then
                    data_row1("pro5") = Format(Val(data_row1("pro5")), count)
                Else
                    data_row1("pro5") = 0
                End If
                If Val(data_row1("pro6")) <> 0 Then
                    data_row1("pro6") = Format(Val(data_row1("pro6")), count)
                Else
                    data_row1("pro6") = 0
                End If
                ' The conk columns get the same treatment as the pro columns, so each one reaches
                ' the insert as either a count-formatted number or 0.
                If Val(data_row1("conk1")) <> 0 Then
                    data_row1("conk1") = Format(Val(data_row1("conk1")), count)
                Else
                    data_row1("conk1") = 0
                End If
                If Val(data_row1("conk2")) <> 0 Then
                    data_row1("conk2") = Format(Val(data_row1("conk2")), count)
                Else
                    data_row1("conk2") = 0
                End If
                If Val(data_row1("conk3")) <> 0 Then
                    data_row1("conk3") = Format(Val(data_row1("conk3")), count)
                Else
                    data_row1("conk3") = 0
                End If
                If Val(data_row1("conk4")) <> 0 Then
                    data_row1("conk4") = Format(Val(data_row1("conk4")), count)
                Else
                    data_row1("conk4") = 0
                End If
                If Val(data_row1("conk5")) <> 0 Then
                    data_row1("conk5") = Format(Val(data_row1("conk5")), count)
                Else
                    data_row1("conk5") = 0
                End If
                If Val(data_row1("conk6")) <> 0 Then
                    data_row1("conk6") = Format(Val(data_row1("conk6")), count)
                Else
                    data_row1("conk6") = 0
                End If
                ' Each grok column is normalised the same way, one column per block, so any column
                ' added to the insert list below also needs its own block here if it should be
                ' formatted.
                If Val(data_row1("grok1")) <> 0 Then
                    data_row1("grok1") = Format(Val(data_row1("grok1")), count)
                Else
                    data_row1("grok1") = 0
                End If
                If Val(data_row1("grok2")) <> 0 Then
                    data_row1("grok2") = Format(Val(data_row1("grok2")), count)
                Else
                    data_row1("grok2") = 0
                End If
                If Val(data_row1("grok3")) <> 0 Then
                    data_row1("grok3") = Format(Val(data_row1("grok3")), count)
                Else
                    data_row1("grok3") = 0
                End If
                If Val(data_row1("grok4")) <> 0 Then
                    data_row1("grok4") = Format(Val(data_row1("grok4")), count)
                Else
                    data_row1("grok4") = 0
                End If
                If Val(data_row1("grok5")) <> 0 Then
                    data_row1("grok5") = Format(Val(data_row1("grok5")), count)
                Else
                    data_row1("grok5") = 0
                End If
                If Val(data_row1("grok6")) <> 0 Then
                    data_row1("grok6") = Format(Val(data_row1("grok6")), count)
                Else
                    data_row1("grok6") = 0
                End If
                ' The sailk columns are also rewritten in place. Any later reader of data_set1
                ' sees the formatted text or 0, not the original value.
                If Val(data_row1("sailk1")) <> 0 Then
                    data_row1("sailk1") = Format(Val(data_row1("sailk1")), count)
                Else
                    data_row1("sailk1") = 0
                End If
                If Val(data_row1("sailk2")) <> 0 Then
                    data_row1("sailk2") = Format(Val(data_row1("sailk2")), count)
                Else
                    data_row1("sailk2") = 0
                End If
                If Val(data_row1("sailk3")) <> 0 Then
                    data_row1("sailk3") = Format(Val(data_row1("sailk3")), count)
                Else
                    data_row1("sailk3") = 0
                End If
                If Val(data_row1("sailk4")) <> 0 Then
                    data_row1("sailk4") = Format(Val(data_row1("sailk4")), count)
                Else
                    data_row1("sailk4") = 0
                End If
                If Val(data_row1("sailk5")) <> 0 Then
                    data_row1("sailk5") = Format(Val(data_row1("sailk5")), count)
                Else
                    data_row1("sailk5") = 0
                End If
                If Val(data_row1("sailk6")) <> 0 Then
                    data_row1("sailk6") = Format(Val(data_row1("sailk6")), count)
                Else
                    data_row1("sailk6") = 0
                End If
                ' cos_num is the last of the normalised columns. The remaining numeric-looking
                ' fields, such as ulimit, llimit and discount, are passed on as stored.
                If Val(data_row1("cos_num")) <> 0 Then
                    data_row1("cos_num") = Format(Val(data_row1("cos_num")), count)
                Else
                    data_row1("cos_num") = 0
                End If
                ' The argument order interleaves conk, grok and sailk per level (conk1, grok1,
                ' sailk1, then conk2 and so on). It must match the parameter order of
                ' insert_record4 exactly, because values are matched by position, not by column
                ' name.
                insert_record4(name1 & "10", data_row1("mnumber"), data_row1("mname"), data_row1("mprime"), data_row1("mcom"), data_row1("mfraction"), data_row1("flength"), data_row1("mchek"), data_row1("unite1"), data_row1("unite2"), data_row1("sub1"), data_row1("unite3"), data_row1("sub2"), data_row1("pricing"), data_row1("pro_kind"), data_row1("pro1"), data_row1("pro2"), data_row1("pro3"), data_row1("pro4"), data_row1("pro5"), data_row1("pro6"), data_row1("use_kind"), data_row1("conk1"), data_row1("grok1"), data_row1("sailk1"), data_row1("conk2"), data_row1("grok2"), data_row1("sailk2"), data_row1("conk3"), data_row1("grok3"), data_row1("sailk3"), data_row1("conk4"), data_row1("grok4"), data_row1("sailk4"), data_row1("conk5"), data_row1("grok5"), data_row1("sailk5"), data_row1("conk6"), data_row1("grok6"), data_row1("sailk6"), data_row1("ulimit"), data_row1("llimit"), data_row1("discount"), data_row1("last_mer"), data_row1("cos_num"), data_row1("photo"), data_row1("mod"), data_row1("size"), data_row1("color"), data_row1("from_in"), data_row1("shr"), data_row1("note"), data_row1("trem1"), data_row1("trem2"), data_row1("trem3"), data_row1("trem4"), data_row1("trem5"), data_row1("trem6"), data_row1("trem7"), data_row1("trem8"), data_row1("trem9"), data_row1("trem10"), data_row1("trem11"), data_row1("trem12"), data_row1("trem13"), data_row1("trem14"), data_row1("trem15"), data_row1("trem16"), data_row1("trem17"), data_row1("trem18"), data_row1("trem19"), data_row1("trem20"))
            Next ii
        End If
    End Sub

    ''' <summary>
    ''' This is the same row copy as insert_treetable3, but without the numeric normalisation. The
    ''' target is again name1 &amp; "10", and the insert routine is insert_record411.
    ''' </summary>
    Sub insert_treetable31(name1 As String)


        ' As above, da1 below 0 means no rows are copied.
        If da1 >= 0 Then

            For ii = 0 To da1


                ' Nothing is written back to the row here, so data_set1 is left as it was loaded.
                data_row1 = data_set1.Tables(0).Rows(ii)

                ' After trem20 a run of empty strings fills the extra trailing parameters of
                ' insert_record411. Their number and position must match that routine's signature,
                ' or later arguments shift into the wrong fields.
                insert_record411(name1 & "10", data_row1("mnumber"), data_row1("mname"), data_row1("mprime"), data_row1("mcom"), data_row1("mfraction"), data_row1("flength"), data_row1("mchek"), data_row1("unite1"), data_row1("unite2"), data_row1("sub1"), data_row1("unite3"), data_row1("sub2"), data_row1("pricing"), data_row1("pro_kind"), data_row1("pro1"), data_row1("pro2"), data_row1("pro3"), data_row1("pro4"), data_row1("pro5"), data_row1("pro6"), data_row1("use_kind"), data_row1("conk1"), data_row1("grok1"), data_row1("sailk1"), data_row1("conk2"), data_row1("grok2"), data_row1("sailk2"), data_row1("conk3"), data_row1("grok3"), data_row1("sailk3"), data_row1("conk4"), data_row1("grok4"), data_row1("sailk4"), data_row1("conk5"), data_row1("grok5"), data_row1("sailk5"), data_row1("conk6"), data_row1("grok6"), data_row1("sailk6"), data_row1("ulimit"), data_row1("llimit"), data_row1("discount"), data_row1("last_mer"), data_row1("cos_num"), data_row1("photo"), data_row1("mod"), data_row1("size"), data_row1("color"), data_row1("from_in"), data_row1("shr"), data_row1("note"), data_row1("trem1"), data_row1("trem2"), data_row1("trem3"), data_row1("trem4"), data_row1("trem5"), data_row1("trem6"), data_row1("trem7"), data_row1("trem8"), data_row1("trem9"), data_row1("trem10"), data_row1("trem11"), data_row1("trem12"), data_row1("trem13"), data_row1("trem14"), data_row1("trem15"), data_row1("trem16"), data_row1("trem17"), data_row1("trem18"), data_row1("trem19"), data_row1("trem20"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Next ii
        End If
    End Sub


End Module
