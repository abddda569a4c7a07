' Module3 holds shared data-access fields and a set of one-off maintenance routines that bring SQL
' Server tables to the layout and values the rest of the program reads. Each routine loads a whole
' table into a fresh DataSet through a SqlDataAdapter on the CSUD connection string. It then walks
' the rows in a fixed order and writes values back one row at a time, keyed by serial, through the
' update_record helpers. fix_table_basics picks table rebuilds from the version parts b56, b34 and
' b12, and fix_bisc1 depends on the name1 field it sets. A failure shows a message box and ends
' that routine at the failing row, while updates already written stay in place.
Imports System.Data
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar.Controls
Imports Microsoft.Reporting.WinForms

Partial Module Module3
    ''' <summary>
    ''' Adapter, DataSet, row, count and query fields are numbered in sets; the routines here use
    ''' only the set-1 and set-2 fields, and each routine assigns a new DataSet before Fill so rows
    ''' from an earlier load never mix into a new one.
    ''' </summary>
    Dim data_adapter14 As System.Data.SqlClient.SqlDataAdapter
    Dim data_set14 As New System.Data.DataSet
    Dim data_adapter301 As System.Data.SqlClient.SqlDataAdapter
    Dim data_set301 As New System.Data.DataSet

    Dim data_adapter300 As System.Data.SqlClient.SqlDataAdapter
    Dim data_set300 As New System.Data.DataSet

    Public trtrt As Integer = 1
    Dim kk14 As Integer

    Dim kk301 As Integer
    Dim kk300 As Integer

    Dim da1 As Integer
    Dim da10 As Integer

    Dim data_table1 As DataTable
    Dim data_adapter5 As System.Data.SqlClient.SqlDataAdapter
    Dim data_set5 As New System.Data.DataSet
    Dim data_row14 As DataRow
    Dim data_row301 As DataRow
    Dim data_row300 As DataRow
    Dim data_row5 As DataRow
    Dim strSQL14 As String
    Dim data_set2 As New System.Data.DataSet
    Dim data_set1 As New System.Data.DataSet
    Dim strSQL3 As String
    Dim strSQL301 As String
    Dim strSQL300 As String
    Dim query1 As String
    Public my_8 As String = "narserver"
    Public my_7 As String = "sa"
    Public my_5 As String = "sql"
    Public my_3 As String = "<db-password>"

    Dim kk5 As Integer
    Dim rr As Integer
    Dim sen As Integer
    Public TXT_T As String
    Public TXT_S1 As String
    Public TXT_M As String
    Public TXT_P As String
    Dim strSQL5 As String
    Dim query10 As String
    Dim data_adapter10 As System.Data.SqlClient.SqlDataAdapter
    Dim data_set10 As New System.Data.DataSet
    Dim data_row10 As DataRow
    Dim mat_name As String
    Dim ii As Integer
    Dim iii As Integer
    Private sql_connection As SqlConnection
    Dim strSQL21 As String
    Dim data_adapter21 As System.Data.SqlClient.SqlDataAdapter
    Dim data_set21 As New System.Data.DataSet
    Dim data_row21 As DataRow
    Dim strSQL13 As String
    Dim data_adapter13 As System.Data.SqlClient.SqlDataAdapter
    Dim data_set13 As New System.Data.DataSet
    Dim data_row13 As DataRow
    Dim kk21 As Integer
    Dim kk13 As Integer
    Dim ifori As Integer

    ''' <summary>
    ''' Thirty public strings, named dr plus a letter from a to f and a number from 001 to 005, each
    ''' holding "libra" followed by the same letter and number.
    ''' </summary>
    Public dra001 As String = "libraa001"
    Public dra002 As String = "libraa002"
    Public dra003 As String = "libraa003"
    Public dra004 As String = "libraa004"
    Public dra005 As String = "libraa005"
    Public drb001 As String = "librab001"
    Public drb002 As String = "librab002"
    Public drb003 As String = "librab003"
    Public drb004 As String = "librab004"
    Public drb005 As String = "librab005"
    Public drc001 As String = "librac001"
    Public drc002 As String = "librac002"
    Public drc003 As String = "librac003"
    Public drc004 As String = "librac004"
    Public drc005 As String = "librac005"
    Public drd001 As String = "librad001"
    Public drd002 As String = "librad002"
    Public drd003 As String = "librad003"
    Public drd004 As String = "librad004"
    Public drd005 As String = "librad005"
    Public dre001 As String = "librae001"
    Public dre002 As String = "librae002"
    Public dre003 As String = "librae003"
    Public dre004 As String = "librae004"
    Public dre005 As String = "librae005"
    Public drf001 As String = "libraf001"
    Public drf002 As String = "libraf002"
    Public drf003 As String = "libraf003"
    Public drf004 As String = "libraf004"
    Public drf005 As String = "libraf005"
    Public oCmd_CSAD As SqlCommand
    Public status As String
    ''' <summary>
    ''' Arrays declared without a size stay Nothing until some code assigns them, so indexing them
    ''' before that throws NullReferenceException.
    ''' </summary>
    Public HOME_PATH1() As String
    Public POS_NUMBER1() As String

    ''' <summary>
    ''' The version parts are compared as strings, which matches numeric order only while each part
    ''' has two digits: "09" &lt; "10" holds, but "9" &lt; "10" is false; t_ver is only passed on to
    ''' the rebuild helpers.
    ''' </summary>
    Public Function fix_table_basics(ByVal t_name As String, ByVal t_ver As String)
        ' Each call takes the previous result, and the final name stays in the module field name1,
        ' which fix_bisc1 reads later.
        name1 = Modify_table(t_name)
        name1 = Modify_table(name1)
        name1 = Modify_table(name1)
        Try

            ' A failure while loading only shows a message; the version checks below still run.
            query1 = "select * from " & name1 & ""
            data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New System.Data.DataSet
            data_adapter1.Fill(data_set1)
            data_table1 = data_set1.Tables(0)
            ' da1 is the last row index, so an empty table gives -1.
            da1 = data_set1.Tables(0).Rows.Count - 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - M1258")
        End Try

        ' Each rebuild must keep this order: create name1 & "10", fill it from the current table,
        ' drop the original, then rename the copy, so that later steps find the table under its
        ' old name.
        If b56 <= "02" Then
            If b34 < "05" Then
                insert_table18(name1 & "10")
                insert_basics06_05_02(name1, t_ver)
                delet_table(name1)
                rename_table(name1 & "10", name1)
            ElseIf b34 = "05" And b12 <= "06" Then
                insert_table18(name1 & "10")
                insert_basics06_05_02(name1, t_ver)
                delet_table(name1)
                rename_table(name1 & "10", name1)
            ElseIf b34 <= "05" And b12 <= "06" Then
                insert_table18(name1 & "10")
                insert_basics06_05_02(name1, t_ver)
                delet_table(name1)
                rename_table(name1 & "10", name1)
            End If
        End If

        ' This check is separate from the one above, so a version can pass both and get both
        ' rebuilds in sequence.
        If b56 < "02" Then
            insert_table8(name1 & "10")
            insert_basics03_07_02(name1)
            delet_table(name1)
            rename_table(name1 & "10", name1)
        ElseIf b56 = "02" And b34 < "07" Then
            insert_table8(name1 & "10")
            insert_basics03_07_02(name1)
            delet_table(name1)
            rename_table(name1 & "10", name1)
        ElseIf b56 = "02" And b34 = "07" And b12 <= "03" Then
            insert_table8(name1 & "10")
            insert_basics03_07_02(name1)
            delet_table(name1)
            rename_table(name1 & "10", name1)
        End If

        ' The conditions here overlap the previous block: for example, b56 = "01" satisfies both,
        ' so the insert_table8 rebuild runs twice in a row.
        If b56 < "02" Then
            insert_table8(name1 & "10")
            insert_basics03_07_02(name1)

            delet_table(name1)
            rename_table(name1 & "10", name1)
        ElseIf b56 = "02" And b34 < "08" Then
            insert_table8(name1 & "10")
            insert_basics03_07_02(name1)

            delet_table(name1)
            rename_table(name1 & "10", name1)
        ElseIf b56 = "02" And b34 = "08" And b12 <= "20" Then
            insert_table8(name1 & "10")
            insert_basics03_07_02(name1)
            delet_table(name1)
            rename_table(name1 & "10", name1)
        End If
        ' Versions up to "09"/"06"/"06" reach fix_bisc1, which then decides on its own whether a
        ' rebuild is needed.
        If b56 < "09" Then

            fix_bisc1(t_ver)

        ElseIf b56 = "09" And b34 < "06" Then
            fix_bisc1(t_ver)

        ElseIf b56 = "09" And b34 = "06" And b12 <= "06" Then
            fix_bisc1(t_ver)

        End If


    End Function

    ''' <summary>
    ''' fix_bisc1 reads the last row of basics and uses reading bas51 as a probe. If CStr throws
    ''' because the column is absent or holds DBNull, it rebuilds the table named by name1, so
    ''' fix_table_basics must have set name1 first.
    ''' </summary>
    Public Sub fix_bisc1(ByVal t1 As String)
        Try

            strSQL1 = "select * from basics"
            data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New System.Data.DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is -1 for an empty basics table, which skips the probe and the rebuild entirely.
            kk1 = data_set1.Tables(0).Rows.Count - 1


            If kk1 >= 0 Then

                data_row1 = data_set1.Tables(0).Rows(kk1)
                Try
                    Dim bas51 As String = CStr(data_row1.Item("bas51"))

                Catch ex As Exception
                    ' This rebuild uses the same create, fill, drop, rename order as in
                    ' fix_table_basics; an error inside it reaches the outer Catch.
                    insert_table81(name1 & "10")
                    insert_basics20_08_021(name1, t1)
                    delet_table(name1)
                    rename_table(name1 & "10", name1)

                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1184")
        End Try


    End Sub


    ''' <summary>
    ''' Fix_pric normalises pro1 to pro6 on rows whose mchek is '1': a blank value becomes 0, and
    ''' other text is converted implicitly to Decimal, then written back via CDbl and CStr. For
    ''' example, " 12.50 " becomes 12.50D and is stored as "12.5". Text that does not convert
    ''' throws, so the Catch ends the loop and later rows are left unchanged.
    ''' </summary>
    Public Sub Fix_pric()

        Try

            strSQL2 = "select * from treetable1 where mchek ='1' order by mfraction "
            data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            Dim k As Integer
            Dim serial As Integer
            Dim p1 As Decimal
            Dim p2 As Decimal
            Dim p3 As Decimal
            Dim p4 As Decimal
            Dim p5 As Decimal
            Dim p6 As Decimal
            If kk2 >= 0 Then
                For k = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(k)
                    serial = data_row2.Item("serial")

                    If (data_row2.Item("pro1").ToString.Trim = "") Then
                        p1 = 0
                    Else
                        p1 = data_row2.Item("pro1").ToString.Trim

                    End If
                    If (data_row2.Item("pro2").ToString.Trim = "") Then
                        p2 = 0
                    Else
                        p2 = data_row2.Item("pro2").ToString.Trim

                    End If
                    If (data_row2.Item("pro3").ToString.Trim = "") Then
                        p3 = 0
                    Else
                        p3 = data_row2.Item("pro3").ToString.Trim

                    End If
                    If (data_row2.Item("pro4").ToString.Trim = "") Then
                        p4 = 0
                    Else
                        p4 = data_row2.Item("pro4").ToString.Trim

                    End If
                    If (data_row2.Item("pro5").ToString.Trim = "") Then
                        p5 = 0
                    Else
                        p5 = data_row2.Item("pro5").ToString.Trim

                    End If
                    If (data_row2.Item("pro6").ToString.Trim = "") Then
                        p6 = 0
                    Else
                        p6 = data_row2.Item("pro6").ToString.Trim

                    End If

                    ' All six values are written in one update_record18 call for the row matched
                    ' on serial.
                    update_record18("treetable1", "serial", serial, "pro1", CStr(CDbl(p1)), "pro2", CStr(CDbl(p2)), "pro3", CStr(CDbl(p3)), "pro4", CStr(CDbl(p4)), "pro5", CStr(CDbl(p5)), "pro6", CStr(CDbl(p6)))
                Next k

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2658")
        End Try


    End Sub

    Sub update_record20(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Callers in this module pass fixed table and column names here, so only t2 and t4 vary
        ' per row.
        Dim sSQL As String = "update " & table_name & " set " & t1 & " = @p2 where " & t3 & " = @p4"

        Dim myCmd As SqlCommand
        myCmd = New SqlCommand(sSQL, oCmd.Connection)
        ' If() substitutes DBNull when Nothing is passed, so the parameter still has a value to
        ' send.
        myCmd.Parameters.AddWithValue("@p2", If(t2, CObj(DBNull.Value)))
        myCmd.Parameters.AddWithValue("@p4", If(t4, CObj(DBNull.Value)))

        ' Errors are shown and not rethrown, so a looping caller moves on to its next row.
        Try
            oCmd.Connection.Open()
            myCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2838")

        Finally
            ' A new connection is made and closed on every call; Finally closes it even when the
            ' update fails.
            oCmd.Connection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Fix_tre4 copies sname into sname1 and sets sname2 and sname3 to empty strings for every
    ''' store in snumber order. A DBNull sname makes CStr throw, which ends the loop through the
    ''' Catch.
    ''' </summary>
    Public Sub Fix_tre4()

        Try

            strSQL2 = "select * from stores1 order by snumber "
            data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            Dim k As Integer
            Dim serial As Integer

            If kk2 >= 0 Then
                For k = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(k)
                    serial = data_row2.Item("serial")

                    update_record21("stores1", "sname1", CStr(data_row2.Item("sname")), "sname2", "", "sname3", "", "serial", CStr(serial))
                Next k

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3028")
        End Try

    End Sub

    ''' <summary>
    ''' t_unites fills uname1 with an English label for each known Arabic unit name in uname. It
    ''' writes unumber and uname back with their loaded values and blanks uname2 to uname5.
    ''' </summary>
    Public Sub t_unites()
        Try

            strSQL2 = "select * from unites order by unumber "
            data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1


            Dim k As Integer
            Dim serial As Integer
            Dim uname1 As String

            ' No empty-table check is needed: with kk2 = -1 the loop From 0 To -1 runs zero times.
            For k = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(k)
                serial = data_row2.Item("serial")
                ' The reset means a unit name not in the list passes Nothing, not the label left
                ' over from the previous row.
                uname1 = Nothing

                If data_row2.Item("uname") = "قطعة" Then
                    uname1 = "Piece"
                ElseIf data_row2.Item("uname") = "حبة" Then
                    uname1 = "item"
                ElseIf data_row2.Item("uname") = "علبة" Then
                    uname1 = "Tin"
                ElseIf data_row2.Item("uname") = "ربطة" Then
                    uname1 = "Bag"
                ElseIf data_row2.Item("uname") = "صندوق" Then
                    uname1 = "box"
                ElseIf data_row2.Item("uname") = "زوج" Then
                    uname1 = "Pair"
                ElseIf data_row2.Item("uname") = "طقم" Then
                    uname1 = "set"
                ElseIf data_row2.Item("uname") = "دزينة" Then
                    uname1 = "Dozen"
                ElseIf data_row2.Item("uname") = "طرد" Then
                    uname1 = "Container"
                ElseIf data_row2.Item("uname") = "طن" Then
                    uname1 = "Ton"
                ElseIf data_row2.Item("uname") = "كغ" Then
                    uname1 = "KG"
                ElseIf data_row2.Item("uname") = "وقية" Then
                    uname1 = "Ounces"
                ElseIf data_row2.Item("uname") = "غرام" Then
                    uname1 = "Gram"
                ElseIf data_row2.Item("uname") = "م/ط" Then
                    uname1 = "M length"
                ElseIf data_row2.Item("uname") = "م2" Then
                    uname1 = "M2"
                ElseIf data_row2.Item("uname") = "م3" Then
                    uname1 = "M3"
                ElseIf data_row2.Item("uname") = "لتر" Then
                    uname1 = "Liter"
                ElseIf data_row2.Item("uname") = "سنتيمتر" Then
                    uname1 = "CM"
                ElseIf data_row2.Item("uname") = "متر" Then
                    uname1 = "Meter"
                ElseIf data_row2.Item("uname") = "أنش" Then
                    uname1 = "Inch"
                End If
                update_record30("unites", "unumber", data_row2.Item("unumber"), "uname", data_row2.Item("uname"), "uname1", uname1, "uname2", "", "uname3", "", "uname4", "", "uname5", "", "serial", CStr(serial))
            Next k


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3031")
        End Try

    End Sub



    ''' <summary>
    ''' Fix_tre3 rewrites each treetable1 row in mfraction order. Values come from the snapshot
    ''' loaded before any update, so trem2 is built from the old trem1. For example, mname "A",
    ''' trem1 "B", mnumber "7", trem10 "x" and trem11 "y" give trem2 "A B 7 x y" and trem1 "A".
    ''' </summary>
    Public Sub Fix_tre3()

        Try

            strSQL2 = "select * from treetable1 order by mfraction "
            data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            Dim k As Integer
            Dim serial As Integer
            Dim data1 As String

            If kk2 >= 0 Then
                For k = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(k)
                    serial = data_row2.Item("serial")
                    data1 = CStr(data_row2.Item("mname") & " " & data_row2.Item("trem1") & " " & data_row2.Item("mnumber") & " " & data_row2.Item("trem10") & " " & data_row2.Item("trem11"))
                    ' trem3 gets the 1-based position in mfraction order; the third row loaded (k
                    ' = 2) gets "3".
                    update_record21("treetable1", "trem1", CStr(data_row2.Item("mname")), "trem2", data1, "trem3", CStr(k + 1), "serial", CStr(serial))
                Next k

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3026")
        End Try

    End Sub

    ''' <summary>
    ''' Fix_tre2 replaces four known text values of aend with the codes "1" to "4". Any other value,
    ''' including a code already written, matches no branch, so running it again leaves converted
    ''' rows unchanged.
    ''' </summary>
    Public Sub Fix_tre2()

        Try

            strSQL2 = "select * from treetable order by fraction "
            data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            Dim k As Integer
            Dim serial As Integer

            If kk2 >= 0 Then
                For k = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(k)
                    serial = data_row2.Item("serial")
                    If data_row2.Item("aend") = "ميزانية" Then
                        update_record20("treetable", "aend", "1", "serial", CStr(serial))
                    ElseIf data_row2.Item("aend") = "أرباح وخسائر" Then
                        update_record20("treetable", "aend", "2", "serial", CStr(serial))
                    ElseIf data_row2.Item("aend") = "متاجرة" Then
                        update_record20("treetable", "aend", "3", "serial", CStr(serial))
                    ElseIf data_row2.Item("aend") = "تصنيع" Then
                        update_record20("treetable", "aend", "4", "serial", CStr(serial))
                    End If
                Next k

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2837")
        End Try

    End Sub

    ''' <summary>
    ''' Fix_tre1 rewrites sub1 and sub2 on rows where mchek is 1. A trimmed value that is empty or
    ''' exactly "0" becomes 1, and anything else goes through CDec. For example, " 0 " becomes 1 and
    ''' "2.5" is stored as "2.5", while "0.0" is not equal to "0" and stays 0.
    ''' </summary>
    Public Sub Fix_tre1()

        Try

            strSQL2 = "select * from treetable1 order by mfraction "
            data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            Dim k As Integer
            Dim serial As Integer
            Dim s1 As String
            Dim s2 As String
            Dim ss1 As Decimal
            Dim ss2 As Decimal
            If kk2 >= 0 Then
                For k = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(k)
                    serial = data_row2.Item("serial")
                    If data_row2.Item("mchek") = 1 Then
                        s1 = data_row2.Item("sub1").ToString.Trim
                        s2 = data_row2.Item("sub2").ToString.Trim

                        If s1 = "0" Or s1 = "" Then
                            ss1 = 1
                        Else
                            ss1 = CDec(s1)
                        End If
                        If s2 = "0" Or s2 = "" Then
                            ss2 = 1
                        Else
                            ss2 = CDec(s2)
                        End If
                        ' A value that CDec cannot convert throws before this call, so the Catch
                        ' ends the loop at that row.
                        update_record11("treetable1", "serial", serial, "sub1", CStr(CDbl(ss1)), "sub2", CStr(CDbl(ss2)))
                    End If
                Next k

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2595")
        End Try

    End Sub

End Module
