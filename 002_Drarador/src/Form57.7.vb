' Copies the rows of drarador006, drarador37 and drarador39, one table per method. Each method
' loads a query result read through CSSD into a DataSet, empties the table of the same name when
' RadioButton23 is checked, then passes every row column by column as strings to an insert helper
' while ProgressBar1 tracks the count. The methods share strSQL22, data_adapter22, data_set22,
' data_row22, kk22, i5 and ppr, all declared outside them, so each call overwrites what the
' previous one left. Within each method the order is fixed: query choice, Fill, the optional
' delete, the inserts, and finally the reset of the progress bar.
Imports System
Imports System.Drawing.Graphics
Imports System.Data
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Data.SqlDbType

Partial Public Class Form57
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the contents of drarador006 with the rows read through CSSD and advances
    ''' ProgressBar1 once per row. Any exception ends the copy and shows code A5199.
    ''' </summary>
    Sub inv_01()
        ' One Try covers the query, the delete and the inserts, so an error at any step skips
        ' everything after it, including the progress bar reset.
        Try
            If RadioButton18.Checked = True Then
                strSQL22 = "select * from drarador006 order by serial"
            ElseIf RadioButton19.Checked = True Then
                strSQL22 = "select * from drarador006 where taa13 >= " & "'" & strtdate & "'" & " and taa13 <= " & "'" & enddate & "'" & " order by serial"
            End If
            strSQL22 = "select * from drarador006 order by serial"
            ' The adapter is built from the command text and CSSD alone, and no parameters are
            ' added in this method.
            data_adapter22 = New System.Data.SqlClient.SqlDataAdapter(strSQL22, CSSD)
            data_set22 = New DataSet()
            ' Fill opens CSSD if it is closed and leaves it in the state it found it. It names its
            ' single result table "Table", so both Tables(0) and the Tables("table") lookup below
            ' reach that table.
            data_adapter22.Fill(data_set22)
            ' kk22 is the last row index. An empty result gives -1 and the loop body never runs.
            kk22 = data_set22.Tables(0).Rows.Count - 1
            ' The target is emptied only after Fill has succeeded, when RadioButton23 is checked
            ' and at least one row was read, so a failed or empty read leaves it as it was. A
            ' failure during the inserts leaves it partly refilled.
            If RadioButton23.Checked = True AndAlso kk22 >= 0 Then Call delet_record1("drarador006")
            ' For kk22 = 4 the loop visits rows 0 to 4, giving five inserts. For kk22 = -1 it runs
            ' no times.
            For i5 = 0 To kk22
                ' The lookup by "table" finds the adapter's "Table" because DataTableCollection
                ' falls back to a case-insensitive match when only one table has that name.
                data_row22 = data_set22.Tables("table").Rows(i5)
                Dim aa As Integer
                ' The index is copied into aa before the call, so if Sppr takes its first
                ' parameter ByRef it cannot change the loop counter i5.
                aa = i5
                ' Sppr receives the current index and the last index, and the next line reads ppr.
                ' Whatever Sppr leaves in ppr must lie within ProgressBar1's Minimum and Maximum,
                ' or setting Value throws ArgumentOutOfRangeException and the Catch ends the copy
                ' after the rows inserted so far.
                Call Sppr(aa, kk22)
                ProgressBar1.Value = ppr
                ' Each value goes through ToString, so a DBNull column arrives as an empty string
                ' and numbers or dates arrive as text in the current culture. insert_record512
                ' takes the table name and then 60 values in order from taa01 to taa60. A column
                ' name missing from the result makes Item throw and ends the copy at that row.
                Call insert_record512("drarador006", data_row22.Item("taa01").ToString,
             data_row22.Item("taa02").ToString, data_row22.Item("taa03").ToString,
             data_row22.Item("taa04").ToString, data_row22.Item("taa05").ToString,
             data_row22.Item("taa06").ToString, data_row22.Item("taa07").ToString,
             data_row22.Item("taa08").ToString, data_row22.Item("taa09").ToString,
                   data_row22.Item("taa10").ToString, data_row22.Item("taa11").ToString,
                                     data_row22.Item("taa12").ToString, data_row22.Item("taa13").ToString,
             data_row22.Item("taa14").ToString, data_row22.Item("taa15").ToString,
             data_row22.Item("taa16").ToString, data_row22.Item("taa17").ToString,
                                     data_row22.Item("taa18").ToString, data_row22.Item("taa19").ToString,
             data_row22.Item("taa20").ToString, data_row22.Item("taa21").ToString,
             data_row22.Item("taa22").ToString, data_row22.Item("taa23").ToString,
                                     data_row22.Item("taa24").ToString, data_row22.Item("taa25").ToString,
             data_row22.Item("taa26").ToString, data_row22.Item("taa27").ToString,
                 data_row22.Item("taa28").ToString, data_row22.Item("taa29").ToString,
             data_row22.Item("taa30").ToString, data_row22.Item("taa31").ToString,
             data_row22.Item("taa32").ToString, data_row22.Item("taa33").ToString,
             data_row22.Item("taa34").ToString, data_row22.Item("taa35").ToString,
             data_row22.Item("taa36").ToString, data_row22.Item("taa37").ToString,
             data_row22.Item("taa38").ToString, data_row22.Item("taa39").ToString,
             data_row22.Item("taa40").ToString, data_row22.Item("taa41").ToString,
             data_row22.Item("taa42").ToString, data_row22.Item("taa43").ToString,
             data_row22.Item("taa44").ToString, data_row22.Item("taa45").ToString,
             data_row22.Item("taa46").ToString, data_row22.Item("taa47").ToString,
             data_row22.Item("taa48").ToString, data_row22.Item("taa49").ToString,
             data_row22.Item("taa50").ToString,
                data_row22.Item("taa51").ToString, data_row22.Item("taa52").ToString,
             data_row22.Item("taa53").ToString, data_row22.Item("taa54").ToString,
             data_row22.Item("taa55").ToString, data_row22.Item("taa56").ToString,
             data_row22.Item("taa57").ToString, data_row22.Item("taa58").ToString,
             data_row22.Item("taa59").ToString, data_row22.Item("taa60").ToString)
            Next i5
            ' This line is reached only after every row was inserted. After an exception the bar
            ' keeps the value it had for the last row handled.
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' Only the message text is shown. The title code identifies which of the three copies
            ' failed, and the rows already inserted stay in place.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5199")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the contents of drarador37. When RadioButton19 is checked, only rows whose taa27
    ''' lies between strtdate and enddate are copied. Failures show code A5201.
    ''' </summary>
    Sub inv_02()
        ' As in inv_01, one Try covers the query, the delete and every insert.
        Try
            ' If neither RadioButton18 nor RadioButton19 is checked, strSQL22 keeps whatever text
            ' earlier code left in it, which may be a query on another table.
            If RadioButton18.Checked = True Then
                strSQL22 = "select * from drarador37 order by serial"
            ElseIf RadioButton19.Checked = True Then
                ' Both bounds are inclusive, so a row whose taa27 equals enddate is copied. If
                ' strtdate lies after enddate, no row matches, kk22 stays -1 and nothing is
                ' deleted.
                strSQL22 = "select * from drarador37 where taa27 >= @strtdate and taa27 <= @enddate order by serial"
            End If
            data_adapter22 = New System.Data.SqlClient.SqlDataAdapter(strSQL22, CSSD)
            ' Both parameters are added even for the unfiltered query, which does not refer to
            ' them. AddWithValue with Nothing would leave a parameter with no value, which
            ' SqlClient reports as not supplied, so an unset bound is sent as an empty string
            ' instead.
            data_adapter22.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, String.Empty))
            data_adapter22.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, String.Empty))
            data_set22 = New DataSet()
            ' Fill runs before any delete, so a query error such as a bad column name reaches the
            ' Catch while drarador37 is still whole.
            data_adapter22.Fill(data_set22)
            ' For 250 matching rows kk22 is 249, and the loop below visits rows 0 to 249.
            kk22 = data_set22.Tables(0).Rows.Count - 1
            ' The delete runs after Fill, only when RadioButton23 is checked and rows were read,
            ' so a failed or empty read leaves drarador37 untouched.
            If RadioButton23.Checked = True AndAlso kk22 >= 0 Then Call delet_record1("drarador37")
            ' For an empty result, kk22 is -1, so the loop does nothing.
            For i5 = 0 To kk22
                data_row22 = data_set22.Tables("table").Rows(i5)
                Dim aa As Integer
                aa = i5
                ' The progress step works as in inv_01: Sppr receives the index and the last
                ' index, and ProgressBar1 then takes ppr.
                Call Sppr(aa, kk22)
                ProgressBar1.Value = ppr
                ' insert_record513 takes the table name plus 100 values, taa01 to taa100 in order,
                ' so the result read from drarador37 must contain all hundred columns. Null values
                ' become empty strings through ToString, as in inv_01.
                Call insert_record513("drarador37", data_row22.Item("taa01").ToString,
             data_row22.Item("taa02").ToString, data_row22.Item("taa03").ToString,
             data_row22.Item("taa04").ToString, data_row22.Item("taa05").ToString,
             data_row22.Item("taa06").ToString, data_row22.Item("taa07").ToString,
             data_row22.Item("taa08").ToString, data_row22.Item("taa09").ToString,
                   data_row22.Item("taa10").ToString, data_row22.Item("taa11").ToString,
                                     data_row22.Item("taa12").ToString, data_row22.Item("taa13").ToString,
             data_row22.Item("taa14").ToString, data_row22.Item("taa15").ToString,
             data_row22.Item("taa16").ToString, data_row22.Item("taa17").ToString,
                                     data_row22.Item("taa18").ToString, data_row22.Item("taa19").ToString,
             data_row22.Item("taa20").ToString, data_row22.Item("taa21").ToString,
             data_row22.Item("taa22").ToString, data_row22.Item("taa23").ToString,
                                     data_row22.Item("taa24").ToString, data_row22.Item("taa25").ToString,
             data_row22.Item("taa26").ToString, data_row22.Item("taa27").ToString,
                 data_row22.Item("taa28").ToString, data_row22.Item("taa29").ToString,
             data_row22.Item("taa30").ToString, data_row22.Item("taa31").ToString,
             data_row22.Item("taa32").ToString, data_row22.Item("taa33").ToString,
             data_row22.Item("taa34").ToString, data_row22.Item("taa35").ToString,
             data_row22.Item("taa36").ToString, data_row22.Item("taa37").ToString,
             data_row22.Item("taa38").ToString, data_row22.Item("taa39").ToString,
             data_row22.Item("taa40").ToString, data_row22.Item("taa41").ToString,
             data_row22.Item("taa42").ToString, data_row22.Item("taa43").ToString,
             data_row22.Item("taa44").ToString, data_row22.Item("taa45").ToString,
             data_row22.Item("taa46").ToString, data_row22.Item("taa47").ToString,
             data_row22.Item("taa48").ToString, data_row22.Item("taa49").ToString,
             data_row22.Item("taa50").ToString,
                data_row22.Item("taa51").ToString, data_row22.Item("taa52").ToString,
             data_row22.Item("taa53").ToString, data_row22.Item("taa54").ToString,
             data_row22.Item("taa55").ToString, data_row22.Item("taa56").ToString,
             data_row22.Item("taa57").ToString, data_row22.Item("taa58").ToString,
             data_row22.Item("taa59").ToString, data_row22.Item("taa60").ToString,
                       data_row22.Item("taa61").ToString, data_row22.Item("taa62").ToString,
             data_row22.Item("taa63").ToString, data_row22.Item("taa64").ToString,
             data_row22.Item("taa65").ToString, data_row22.Item("taa66").ToString,
             data_row22.Item("taa67").ToString, data_row22.Item("taa68").ToString,
             data_row22.Item("taa69").ToString, data_row22.Item("taa70").ToString,
                data_row22.Item("taa71").ToString, data_row22.Item("taa72").ToString,
             data_row22.Item("taa73").ToString, data_row22.Item("taa74").ToString,
             data_row22.Item("taa75").ToString, data_row22.Item("taa76").ToString,
             data_row22.Item("taa77").ToString, data_row22.Item("taa78").ToString,
             data_row22.Item("taa79").ToString, data_row22.Item("taa80").ToString,
                data_row22.Item("taa81").ToString, data_row22.Item("taa82").ToString,
             data_row22.Item("taa83").ToString, data_row22.Item("taa84").ToString,
             data_row22.Item("taa85").ToString, data_row22.Item("taa86").ToString,
             data_row22.Item("taa87").ToString, data_row22.Item("taa88").ToString,
             data_row22.Item("taa89").ToString, data_row22.Item("taa90").ToString,
                data_row22.Item("taa91").ToString, data_row22.Item("taa92").ToString,
             data_row22.Item("taa93").ToString, data_row22.Item("taa94").ToString,
             data_row22.Item("taa95").ToString, data_row22.Item("taa96").ToString,
             data_row22.Item("taa97").ToString, data_row22.Item("taa98").ToString,
             data_row22.Item("taa99").ToString, data_row22.Item("taa100").ToString)
            Next i5
            ' The reset runs only on success, so a bar left part-filled shows that the copy
            ' stopped early.
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' The code A5201 separates a failure here from the same steps for drarador39, which
            ' report A5202.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5201")
        End Try
    End Sub

    ''' <summary>
    ''' This follows the same steps as inv_02, but for drarador39, and failures show code A5202.
    ''' </summary>
    Sub inv_03()
        ' Apart from the table name and the error code, inv_03 repeats inv_02 step for step, so a
        ' change to one usually belongs in the other.
        Try
            ' RadioButton18 reads every row and RadioButton19 reads only the taa27 range. If
            ' neither is checked, the query left in strSQL22 by earlier code runs.
            If RadioButton18.Checked = True Then
                strSQL22 = "select * from drarador39 order by serial"
            ElseIf RadioButton19.Checked = True Then
                ' The bounds on taa27 are inclusive at both ends, as in inv_02.
                strSQL22 = "select * from drarador39 where taa27 >= @strtdate and taa27 <= @enddate order by serial"
            End If
            data_adapter22 = New System.Data.SqlClient.SqlDataAdapter(strSQL22, CSSD)
            ' An unset strtdate or enddate is sent as an empty string rather than as a parameter
            ' without a value, which SqlClient would reject.
            data_adapter22.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, String.Empty))
            data_adapter22.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, String.Empty))
            data_set22 = New DataSet()
            ' The read happens before the delete below, so a failed query leaves drarador39
            ' untouched.
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            ' The delete runs after Fill, only when RadioButton23 is checked and rows were read,
            ' so a failed or empty read leaves drarador39 untouched.
            If RadioButton23.Checked = True AndAlso kk22 >= 0 Then Call delet_record1("drarador39")
            ' The loop visits rows 0 to kk22 in the serial order set by the query, so rows are
            ' inserted in ascending serial order.
            For i5 = 0 To kk22
                data_row22 = data_set22.Tables("table").Rows(i5)
                Dim aa As Integer
                aa = i5
                ' Sppr receives a copy of the index, and the next line puts ppr on ProgressBar1. A
                ' value out of the bar's range raises an exception that ends the copy.
                Call Sppr(aa, kk22)
                ProgressBar1.Value = ppr
                ' drarador39 uses the same 100-value insert_record513 as drarador37, so both
                ' tables must share the taa01 to taa100 layout read here.
                Call insert_record513("drarador39", data_row22.Item("taa01").ToString,
             data_row22.Item("taa02").ToString, data_row22.Item("taa03").ToString,
             data_row22.Item("taa04").ToString, data_row22.Item("taa05").ToString,
             data_row22.Item("taa06").ToString, data_row22.Item("taa07").ToString,
             data_row22.Item("taa08").ToString, data_row22.Item("taa09").ToString,
                   data_row22.Item("taa10").ToString, data_row22.Item("taa11").ToString,
                                     data_row22.Item("taa12").ToString, data_row22.Item("taa13").ToString,
             data_row22.Item("taa14").ToString, data_row22.Item("taa15").ToString,
             data_row22.Item("taa16").ToString, data_row22.Item("taa17").ToString,
                                     data_row22.Item("taa18").ToString, data_row22.Item("taa19").ToString,
             data_row22.Item("taa20").ToString, data_row22.Item("taa21").ToString,
             data_row22.Item("taa22").ToString, data_row22.Item("taa23").ToString,
                                     data_row22.Item("taa24").ToString, data_row22.Item("taa25").ToString,
             data_row22.Item("taa26").ToString, data_row22.Item("taa27").ToString,
                 data_row22.Item("taa28").ToString, data_row22.Item("taa29").ToString,
             data_row22.Item("taa30").ToString, data_row22.Item("taa31").ToString,
             data_row22.Item("taa32").ToString, data_row22.Item("taa33").ToString,
             data_row22.Item("taa34").ToString, data_row22.Item("taa35").ToString,
             data_row22.Item("taa36").ToString, data_row22.Item("taa37").ToString,
             data_row22.Item("taa38").ToString, data_row22.Item("taa39").ToString,
             data_row22.Item("taa40").ToString, data_row22.Item("taa41").ToString,
             data_row22.Item("taa42").ToString, data_row22.Item("taa43").ToString,
             data_row22.Item("taa44").ToString, data_row22.Item("taa45").ToString,
             data_row22.Item("taa46").ToString, data_row22.Item("taa47").ToString,
             data_row22.Item("taa48").ToString, data_row22.Item("taa49").ToString,
             data_row22.Item("taa50").ToString,
                data_row22.Item("taa51").ToString, data_row22.Item("taa52").ToString,
             data_row22.Item("taa53").ToString, data_row22.Item("taa54").ToString,
             data_row22.Item("taa55").ToString, data_row22.Item("taa56").ToString,
             data_row22.Item("taa57").ToString, data_row22.Item("taa58").ToString,
             data_row22.Item("taa59").ToString, data_row22.Item("taa60").ToString,
                       data_row22.Item("taa61").ToString, data_row22.Item("taa62").ToString,
             data_row22.Item("taa63").ToString, data_row22.Item("taa64").ToString,
             data_row22.Item("taa65").ToString, data_row22.Item("taa66").ToString,
             data_row22.Item("taa67").ToString, data_row22.Item("taa68").ToString,
             data_row22.Item("taa69").ToString, data_row22.Item("taa70").ToString,
                data_row22.Item("taa71").ToString, data_row22.Item("taa72").ToString,
             data_row22.Item("taa73").ToString, data_row22.Item("taa74").ToString,
             data_row22.Item("taa75").ToString, data_row22.Item("taa76").ToString,
             data_row22.Item("taa77").ToString, data_row22.Item("taa78").ToString,
             data_row22.Item("taa79").ToString, data_row22.Item("taa80").ToString,
                data_row22.Item("taa81").ToString, data_row22.Item("taa82").ToString,
             data_row22.Item("taa83").ToString, data_row22.Item("taa84").ToString,
             data_row22.Item("taa85").ToString, data_row22.Item("taa86").ToString,
             data_row22.Item("taa87").ToString, data_row22.Item("taa88").ToString,
             data_row22.Item("taa89").ToString, data_row22.Item("taa90").ToString,
                data_row22.Item("taa91").ToString, data_row22.Item("taa92").ToString,
             data_row22.Item("taa93").ToString, data_row22.Item("taa94").ToString,
             data_row22.Item("taa95").ToString, data_row22.Item("taa96").ToString,
             data_row22.Item("taa97").ToString, data_row22.Item("taa98").ToString,
             data_row22.Item("taa99").ToString, data_row22.Item("taa100").ToString)
            Next i5
            ' The bar is reset only after the last insert succeeds.
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' On failure, rows inserted before the error remain and the delete, if it ran, is not
            ' undone.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5202")
        End Try
    End Sub
End Class
