' Copies rows from several tables into in-memory DataSets and writes each row back out through
' insert helpers that take the destination table name, with ProgressBar1 showing progress through
' each copy. Each routine builds a select on the CSSD connection and fills a DataSet. It then may
' clear the target with delet_record1, and walks the rows in order, converting every column to a
' string for the helper call. invoic_sel_re and sandyawmia pick a full copy or a date range from
' RadioButton18 and RadioButton19 and clear only when RadioButton23 is checked, while branch
' always clears and copies three tables. sandyawmia and branch share strSQL22, data_adapter22,
' data_set22, kk22 and data_row22, so each call overwrites what the other left there.
Imports System.Data.SqlClient

Partial Public Class Form57
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies bill4 rows one by one through Insert_record9, either all of them or only those whose
    ''' bdate falls in the strtdate to enddate range.
    ''' </summary>
    Sub invoic_sel_re()
        Try
            ' Both date bounds are inclusive, and both queries sort by bnumber, so rows are
            ' inserted in bnumber order either way.
            If RadioButton18.Checked = True Then
                strSQL18 = "select * from bill4 order by bnumber"
            ElseIf RadioButton19.Checked = True Then
                strSQL18 = "select * from bill4 where bdate >= @strtdate and bdate <= @enddate order by bnumber"
            End If
            data_adapter18 = New SqlDataAdapter(strSQL18, CSSD)
            ' Both parameters are added even for the full-copy query, which does not reference
            ' them. The If operator substitutes a string when strtdate or enddate is Nothing, so
            ' each parameter always has a value.
            data_adapter18.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter18.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set18 = New DataSet
            ' Fill loads every matching row into data_set18 before delet_record1 runs below. This
            ' lets the loop keep working from the in-memory copy even though the cleared table has
            ' the same name.
            data_adapter18.Fill(data_set18)
            ' kk18 is the last row index, not the row count: 3 rows give kk18 = 2 and the loop
            ' runs i5 = 0, 1, 2, while an empty result gives -1.
            kk18 = data_set18.Tables(0).Rows.Count - 1
            ' The target is cleared only when RadioButton23 is checked and at least one row was
            ' read, so an empty source never wipes bill4.
            If (RadioButton23.Checked = True) And kk18 >= 0 Then delet_record1("bill4")
            If kk18 >= 0 Then
                For i5 = 0 To kk18
                    data_row18 = data_set18.Tables(0).Rows(i5)
                    ' Sppr gets the current and last index, for example Sppr(0, 2) through Sppr(2,
                    ' 2) for three rows, before ProgressBar1 takes ppr.
                    Sppr(i5, kk18)
                    ProgressBar1.Value = ppr
                    ' Arguments are positional and must keep the exact order of insert_record9's
                    ' parameters. Each value goes through ToString, which turns DBNull into "".
                    Insert_record9("bill4", data_row18("bnumber").ToString, data_row18("acount").ToString, data_row18("material").ToString, data_row18("amo1").ToString, data_row18("ppu1").ToString, data_row18("sum1").ToString, data_row18("amo2").ToString, data_row18("ppu2").ToString, data_row18("sum2").ToString, data_row18("amo3").ToString,
                                            data_row18("ppu3").ToString, data_row18("sum3").ToString, data_row18("amo4").ToString, data_row18("ppu4").ToString, data_row18("sum4").ToString, data_row18("amo5").ToString, data_row18("ppu5").ToString, data_row18("sum5").ToString, data_row18("amo6").ToString, data_row18("ppu6").ToString, data_row18("sum6").ToString,
                                            data_row18("kind").ToString, data_row18("a_out").ToString, data_row18("a_in").ToString, data_row18("ppu").ToString, data_row18("s_house").ToString, data_row18("discount").ToString, data_row18("c_amount").ToString, data_row18("bdate").ToString, data_row18("payway").ToString, data_row18("bkind").ToString,
                                             data_row18("price").ToString, data_row18("mmed").ToString, data_row18("declaration").ToString, data_row18("scubnum").ToString, data_row18("fdiscount").ToString, data_row18("diskind").ToString, data_row18("msum").ToString, data_row18("profit").ToString, data_row18("transport").ToString, data_row18("place").ToString,
                                             data_row18("amo").ToString, data_row18("unite").ToString, data_row18("bname").ToString, data_row18("brank").ToString, data_row18("perprof").ToString, data_row18("gprof").ToString, data_row18("lpay").ToString, data_row18("lsel").ToString, data_row18("aco_bal").ToString,
                                             data_row18("opp_aco").ToString, data_row18("carde").ToString, data_row18("agent").ToString, data_row18("m_center").ToString, data_row18("m_discount").ToString, data_row18("m_tran").ToString, data_row18("v_end").ToString, data_row18("orderz").ToString,
                                             data_row18("bill1").ToString, data_row18("bill2").ToString, data_row18("bill3").ToString, data_row18("bill4").ToString, data_row18("bill5").ToString, data_row18("bill6").ToString, data_row18("bill7").ToString, data_row18("bill8").ToString, data_row18("bill9").ToString, data_row18("bill10").ToString,
                                             data_row18("bill11").ToString, data_row18("bill12").ToString, data_row18("bill13").ToString, data_row18("bill14").ToString, data_row18("bill15").ToString, data_row18("bill16").ToString, data_row18("bill17").ToString, data_row18("bill18").ToString, data_row18("bill19").ToString, data_row18("bill20").ToString,
                                             data_row18("bill21").ToString, data_row18("bill22").ToString, data_row18("bill23").ToString, data_row18("bill24").ToString, data_row18("bill25").ToString, data_row18("bill26").ToString, data_row18("bill27").ToString, data_row18("bill28").ToString, data_row18("bill29").ToString, data_row18("bill30").ToString,
                                             data_row18("bill31").ToString, data_row18("bill32").ToString, data_row18("bill33").ToString, data_row18("bill34").ToString, data_row18("bill35").ToString, data_row18("bill36").ToString, data_row18("bill37").ToString, data_row18("bill38").ToString, data_row18("bill39").ToString, data_row18("bill40").ToString,
                                             data_row18("bill41").ToString, data_row18("bill42").ToString, data_row18("bill43").ToString, data_row18("bill44").ToString, data_row18("bill45").ToString, data_row18("bill46").ToString, data_row18("bill47").ToString, data_row18("bill48").ToString, data_row18("bill49").ToString, data_row18("bill50").ToString,
                                             data_row18("bill51").ToString, data_row18("bill52").ToString, data_row18("bill53").ToString, data_row18("bill54").ToString, data_row18("bill55").ToString, data_row18("bill56").ToString, data_row18("bill57").ToString, data_row18("bill58").ToString, data_row18("bill59").ToString, data_row18("bill60").ToString,
                                             data_row18("bill61").ToString, data_row18("bill62").ToString, data_row18("bill63").ToString, data_row18("bill64").ToString, data_row18("bill65").ToString, data_row18("bill66").ToString, data_row18("bill67").ToString, data_row18("bill68").ToString, data_row18("bill69").ToString, data_row18("bill70").ToString,
                                             data_row18("bill71").ToString, data_row18("bill72").ToString, data_row18("bill73").ToString, data_row18("bill74").ToString, data_row18("bill75").ToString, data_row18("bill76").ToString, data_row18("bill77").ToString, data_row18("bill78").ToString, data_row18("bill79").ToString, data_row18("bill80").ToString,
                                             data_row18("bill81").ToString, data_row18("bill82").ToString, data_row18("bill83").ToString, data_row18("bill84").ToString, data_row18("bill85").ToString, data_row18("bill86").ToString, data_row18("bill87").ToString, data_row18("bill88").ToString, data_row18("bill89").ToString, data_row18("bill90").ToString,
                                             data_row18("bill91").ToString, data_row18("bill92").ToString, data_row18("bill93").ToString, data_row18("bill94").ToString, data_row18("bill95").ToString, data_row18("bill96").ToString, data_row18("bill97").ToString, data_row18("bill98").ToString, data_row18("bill99").ToString, data_row18("bill100").ToString,
                                             data_row18("bill101").ToString, data_row18("bill102").ToString, data_row18("bill103").ToString, data_row18("bill104").ToString, data_row18("bill105").ToString, data_row18("bill106").ToString, data_row18("bill107").ToString, data_row18("bill108").ToString, data_row18("bill109").ToString, data_row18("bill110").ToString,
                                             data_row18("bill111").ToString, data_row18("bill112").ToString)
                Next
            End If

            ' Runs only after the loop finishes. An exception jumps to the Catch and leaves the
            ' bar at its last value and any rows already inserted in place.
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' The code in the title, A1618 here, tells which copy routine raised the message.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1618")
        End Try
    End Sub

    ''' <summary>
    ''' Copies bond4 rows through insert_record7 with the same full-copy or date-range choice as
    ''' invoic_sel_re, filtering on dedate instead of bdate.
    ''' </summary>
    Sub sandyawmia()
        Try
            If RadioButton18.Checked = True Then
                strSQL22 = "select * from bond4 order by bnumber"
            ElseIf RadioButton19.Checked = True Then
                ' Unlike the full copy, which sorts by bnumber, the date-range copy sorts by
                ' dedate, so insertion order depends on which radio button is checked.
                strSQL22 = "select * from bond4 where dedate >= @strtdate and dedate <= @enddate order by dedate"
            End If
            data_adapter22 = New SqlDataAdapter(strSQL22, CSSD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter22.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            ' As in invoic_sel_re, bond4 is cleared only after Fill has read it and only if it
            ' returned rows.
            If (RadioButton23.Checked = True) And kk22 >= 0 Then delet_record1("bond4")

            ' There is no separate guard here. With an empty result kk22 is -1 and the For loop
            ' runs zero times.
            For i5 = 0 To kk22
                data_row22 = data_set22.Tables(0).Rows(i5)
                Sppr(i5, kk22)
                ProgressBar1.Value = ppr
                ' The 35 values after the table name are positional and must match
                ' insert_record7's parameter order. They run debt through orderz, then bon1 to
                ' bon20.
                insert_record7("bond4", data_row22("debt").ToString, data_row22("credit").ToString, data_row22("acount").ToString, data_row22("declaration").ToString, data_row22("dedate").ToString, data_row22("bnumber").ToString, data_row22("bkind").ToString, data_row22("bnote").ToString, data_row22("gacount").ToString, data_row22("bal1").ToString, data_row22("bal2").ToString, data_row22("bname").ToString,
                data_row22("brank").ToString, data_row22("carde").ToString, data_row22("orderz").ToString, data_row22("bon1").ToString, data_row22("bon2").ToString, data_row22("bon3").ToString, data_row22("bon4").ToString, data_row22("bon5").ToString, data_row22("bon6").ToString, data_row22("bon7").ToString, data_row22("bon8").ToString, data_row22("bon9").ToString,
                data_row22("bon10").ToString, data_row22("bon11").ToString, data_row22("bon12").ToString, data_row22("bon13").ToString, data_row22("bon14").ToString, data_row22("bon15").ToString, data_row22("bon16").ToString, data_row22("bon17").ToString, data_row22("bon18").ToString, data_row22("bon19").ToString, data_row22("bon20").ToString)
            Next
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1616")
        End Try

    End Sub

    ''' <summary>
    ''' Copies three tables in turn, drarador026, libraa13 and libraa16, each read whole in serial
    ''' order, cleared, then refilled row by row.
    ''' </summary>
    Sub branch()
        Try
            ' No radio button affects this routine, so it always copies every row, with no date
            ' range.
            strSQL22 = "select * from drarador026 order by serial"
            data_adapter22 = New SqlDataAdapter(strSQL22, CSSD)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            ' The target table is cleared every time, even when the source is empty and regardless
            ' of RadioButton23, so an empty source leaves drarador026 empty.
            delet_record1("drarador026")

            For i5 = 0 To kk22
                data_row22 = data_set22.Tables(0).Rows(i5)
                Sppr(i5, kk22)
                ProgressBar1.Value = ppr
                ' drarador026 rows carry 15 columns, taa01 to taa15, passed in that order to
                ' insert_record5420.
                insert_record5420("drarador026", data_row22("taa01").ToString, data_row22("taa02").ToString, data_row22("taa03").ToString, data_row22("taa04").ToString, data_row22("taa05").ToString, data_row22("taa06").ToString,
                  data_row22("taa07").ToString, data_row22("taa08").ToString, data_row22("taa09").ToString, data_row22("taa10").ToString, data_row22("taa11").ToString, data_row22("taa12").ToString,
                  data_row22("taa13").ToString, data_row22("taa14").ToString, data_row22("taa15").ToString)
            Next

            ProgressBar1.Value = 0
            ' Same read, clear and insert sequence for libraa13. data_set22 is replaced, so the
            ' drarador026 rows are no longer held after this point.
            strSQL22 = "select * from libraa13 order by serial"
            data_adapter22 = New SqlDataAdapter(strSQL22, CSSD)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            ' Cleared unconditionally, as with drarador026, so an empty libraa13 source leaves the
            ' target empty.
            delet_record1("libraa13")

            For i5 = 0 To kk22
                data_row22 = data_set22.Tables(0).Rows(i5)
                Sppr(i5, kk22)
                ProgressBar1.Value = ppr
                ' libraa13 and libraa16 share insert_record5421, which takes ten columns, taa01 to
                ' taa10, after the table name.
                insert_record5421("libraa13", data_row22("taa01").ToString, data_row22("taa02").ToString, data_row22("taa03").ToString, data_row22("taa04").ToString, data_row22("taa05").ToString, data_row22("taa06").ToString,
                  data_row22("taa07").ToString, data_row22("taa08").ToString, data_row22("taa09").ToString, data_row22("taa10").ToString)
            Next

            ProgressBar1.Value = 0
            strSQL22 = "select * from libraa16 order by serial"
            data_adapter22 = New SqlDataAdapter(strSQL22, CSSD)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            ' Like the two tables before it, libraa16 is cleared after its rows have been read
            ' into data_set22, even if there are none.
            delet_record1("libraa16")

            For i5 = 0 To kk22
                data_row22 = data_set22.Tables(0).Rows(i5)
                Sppr(i5, kk22)
                ProgressBar1.Value = ppr
                insert_record5421("libraa16", data_row22("taa01").ToString, data_row22("taa02").ToString, data_row22("taa03").ToString, data_row22("taa04").ToString, data_row22("taa05").ToString, data_row22("taa06").ToString,
                  data_row22("taa07").ToString, data_row22("taa08").ToString, data_row22("taa09").ToString, data_row22("taa10").ToString)
            Next

            ProgressBar1.Value = 0
        Catch ex As Exception
            ' One Try covers all three tables, so a failure in a later table stops the remaining
            ' copies. Tables already finished keep their new contents.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5006")
        End Try

    End Sub

End Class
