Imports System.Data.SqlClient

Partial Public Class Form57
    Inherits System.Windows.Forms.Form

    Sub invoic_sel_re()
        Try
            ' If neither radio button is checked, the query text left from the previous run is
            ' used again.
            If RadioButton18.Checked = True Then
                strSQL18 = "select * from bill4 order by bnumber"
            ElseIf RadioButton19.Checked = True Then
                ' Both date bounds are inclusive.
                strSQL18 = "select * from bill4 where bdate >= @strtdate and bdate <= @enddate order by bnumber"
            End If
            data_adapter18 = New SqlDataAdapter(strSQL18, CSSD)
            ' Both parameters are always added, so the same code serves the unfiltered query too.
            ' A date left as Nothing is sent as an empty string.
            data_adapter18.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter18.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set18 = New DataSet
            data_adapter18.Fill(data_set18)
            ' kk18 is the last row index. For example, 3 rows give 2, and an empty result gives
            ' -1, which skips the loop.
            kk18 = data_set18.Tables(0).Rows.Count - 1
            ' The target is cleared only when the clear option is checked and at least one source
            ' row was read, so an empty source never empties bill4. The rows are read before
            ' anything is deleted.
            If (RadioButton23.Checked = True) And kk18 >= 0 Then delet_record1("bill4")
            If kk18 >= 0 Then
                For i5 = 0 To kk18
                    data_row18 = data_set18.Tables(0).Rows(i5)
                    ' Sppr runs before ppr is read so the bar reflects the current row. A value
                    ' outside the bar's Minimum..Maximum range throws and ends the copy through
                    ' the Catch.
                    Sppr(i5, kk18)
                    ProgressBar1.Value = ppr
                    ' Arguments are positional and must keep the exact order of insert_record9's
                    ' parameters. Each value goes through as read from the row, DBNull included.
                    Insert_record9("bill4", data_row18("bnumber"), data_row18("acount"), data_row18("material"), data_row18("amo1"), data_row18("ppu1"), data_row18("sum1"), data_row18("amo2"), data_row18("ppu2"), data_row18("sum2"), data_row18("amo3"),
                                            data_row18("ppu3"), data_row18("sum3"), data_row18("amo4"), data_row18("ppu4"), data_row18("sum4"), data_row18("amo5"), data_row18("ppu5"), data_row18("sum5"), data_row18("amo6"), data_row18("ppu6"), data_row18("sum6"),
                                            data_row18("kind"), data_row18("a_out"), data_row18("a_in"), data_row18("ppu"), data_row18("s_house"), data_row18("discount"), data_row18("c_amount"), data_row18("bdate"), data_row18("payway"), data_row18("bkind"),
                                             data_row18("price"), data_row18("mmed"), data_row18("declaration"), data_row18("scubnum"), data_row18("fdiscount"), data_row18("diskind"), data_row18("msum"), data_row18("profit"), data_row18("transport"), data_row18("place"),
                                             data_row18("amo"), data_row18("unite"), data_row18("bname"), data_row18("brank"), data_row18("perprof"), data_row18("gprof"), data_row18("lpay"), data_row18("lsel"), data_row18("aco_bal"),
                                             data_row18("opp_aco"), data_row18("carde"), data_row18("agent"), data_row18("m_center"), data_row18("m_discount"), data_row18("m_tran"), data_row18("v_end"), data_row18("orderz"),
                                             data_row18("bill1"), data_row18("bill2"), data_row18("bill3"), data_row18("bill4"), data_row18("bill5"), data_row18("bill6"), data_row18("bill7"), data_row18("bill8"), data_row18("bill9"), data_row18("bill10"),
                                             data_row18("bill11"), data_row18("bill12"), data_row18("bill13"), data_row18("bill14"), data_row18("bill15"), data_row18("bill16"), data_row18("bill17"), data_row18("bill18"), data_row18("bill19"), data_row18("bill20"),
                                             data_row18("bill21"), data_row18("bill22"), data_row18("bill23"), data_row18("bill24"), data_row18("bill25"), data_row18("bill26"), data_row18("bill27"), data_row18("bill28"), data_row18("bill29"), data_row18("bill30"),
                                             data_row18("bill31"), data_row18("bill32"), data_row18("bill33"), data_row18("bill34"), data_row18("bill35"), data_row18("bill36"), data_row18("bill37"), data_row18("bill38"), data_row18("bill39"), data_row18("bill40"),
                                             data_row18("bill41"), data_row18("bill42"), data_row18("bill43"), data_row18("bill44"), data_row18("bill45"), data_row18("bill46"), data_row18("bill47"), data_row18("bill48"), data_row18("bill49"), data_row18("bill50"),
                                             data_row18("bill51"), data_row18("bill52"), data_row18("bill53"), data_row18("bill54"), data_row18("bill55"), data_row18("bill56"), data_row18("bill57"), data_row18("bill58"), data_row18("bill59"), data_row18("bill60"),
                                             data_row18("bill61"), data_row18("bill62"), data_row18("bill63"), data_row18("bill64"), data_row18("bill65"), data_row18("bill66"), data_row18("bill67"), data_row18("bill68"), data_row18("bill69"), data_row18("bill70"),
                                             data_row18("bill71"), data_row18("bill72"), data_row18("bill73"), data_row18("bill74"), data_row18("bill75"), data_row18("bill76"), data_row18("bill77"), data_row18("bill78"), data_row18("bill79"), data_row18("bill80"),
                                             data_row18("bill81"), data_row18("bill82"), data_row18("bill83"), data_row18("bill84"), data_row18("bill85"), data_row18("bill86"), data_row18("bill87"), data_row18("bill88"), data_row18("bill89"), data_row18("bill90"),
                                             data_row18("bill91"), data_row18("bill92"), data_row18("bill93"), data_row18("bill94"), data_row18("bill95"), data_row18("bill96"), data_row18("bill97"), data_row18("bill98"), data_row18("bill99"), data_row18("bill100"),
                                             data_row18("bill101"), data_row18("bill102"), data_row18("bill103"), data_row18("bill104"), data_row18("bill105"), data_row18("bill106"), data_row18("bill107"), data_row18("bill108"), data_row18("bill109"), data_row18("bill110"),
                                             data_row18("bill111"), data_row18("bill112"))
                Next
            End If

            ' This reset is skipped when an exception occurs, leaving the bar at its last value.
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' Each copy routine reports a different code in the title, which shows which table
            ' failed.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1618")
        End Try
    End Sub

    Sub sandyawmia()
        Try
            If RadioButton18.Checked = True Then
                strSQL22 = "select * from bond4 order by bnumber"
            ElseIf RadioButton19.Checked = True Then
                ' The date-filtered copy is ordered by dedate while the full copy is ordered by
                ' bnumber, so rows are inserted in a different order in each mode.
                strSQL22 = "select * from bond4 where dedate >= @strtdate and dedate <= @enddate order by dedate"
            End If
            data_adapter22 = New SqlDataAdapter(strSQL22, CSSD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter22.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            ' As with bill4, bond4 is cleared only when the clear option is checked and the source
            ' returned at least one row.
            If (RadioButton23.Checked = True) And kk22 >= 0 Then delet_record1("bond4")

            ' With kk22 = -1 this loop runs zero times, so no separate empty check is needed.
            For i5 = 0 To kk22
                data_row22 = data_set22.Tables(0).Rows(i5)
                Sppr(i5, kk22)
                ProgressBar1.Value = ppr
                insert_record7("bond4", data_row22("debt"), data_row22("credit"), data_row22("acount"), data_row22("declaration"), data_row22("dedate"), data_row22("bnumber"), data_row22("bkind"), data_row22("bnote"), data_row22("gacount"), data_row22("bal1"), data_row22("bal2"), data_row22("bname"),
                data_row22("brank"), data_row22("carde"), data_row22("orderz"), data_row22("bon1"), data_row22("bon2"), data_row22("bon3"), data_row22("bon4"), data_row22("bon5"), data_row22("bon6"), data_row22("bon7"), data_row22("bon8"), data_row22("bon9"),
                data_row22("bon10"), data_row22("bon11"), data_row22("bon12"), data_row22("bon13"), data_row22("bon14"), data_row22("bon15"), data_row22("bon16"), data_row22("bon17"), data_row22("bon18"), data_row22("bon19"), data_row22("bon20"))
            Next
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1616")
        End Try

    End Sub

    ''' <summary>
    ''' Copies three tables in a fixed order. An exception stops the remaining tables, and the table
    ''' being copied may already be cleared and only partly refilled.
    ''' </summary>
    Sub branch()
        Try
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
                ' These fifteen columns must stay in insert_record5420's parameter order.
                insert_record5420("drarador026", data_row22("taa01"), data_row22("taa02"), data_row22("taa03"), data_row22("taa04"), data_row22("taa05"), data_row22("taa06"),
                  data_row22("taa07"), data_row22("taa08"), data_row22("taa09"), data_row22("taa10"), data_row22("taa11"), data_row22("taa12"),
                  data_row22("taa13"), data_row22("taa14"), data_row22("taa15"))
            Next

            ProgressBar1.Value = 0
            strSQL22 = "select * from libraa13 order by serial"
            data_adapter22 = New SqlDataAdapter(strSQL22, CSSD)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            delet_record1("libraa13")

            For i5 = 0 To kk22
                data_row22 = data_set22.Tables(0).Rows(i5)
                Sppr(i5, kk22)
                ProgressBar1.Value = ppr
                ' libraa13 and libraa16 share this ten-column insert, so both tables must keep the
                ' same taa01..taa10 layout.
                insert_record5421("libraa13", data_row22("taa01"), data_row22("taa02"), data_row22("taa03"), data_row22("taa04"), data_row22("taa05"), data_row22("taa06"),
                  data_row22("taa07"), data_row22("taa08"), data_row22("taa09"), data_row22("taa10"))
            Next

            ProgressBar1.Value = 0
            strSQL22 = "select * from libraa16 order by serial"
            data_adapter22 = New SqlDataAdapter(strSQL22, CSSD)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            delet_record1("libraa16")

            For i5 = 0 To kk22
                data_row22 = data_set22.Tables(0).Rows(i5)
                Sppr(i5, kk22)
                ProgressBar1.Value = ppr
                insert_record5421("libraa16", data_row22("taa01"), data_row22("taa02"), data_row22("taa03"), data_row22("taa04"), data_row22("taa05"), data_row22("taa06"),
                  data_row22("taa07"), data_row22("taa08"), data_row22("taa09"), data_row22("taa10"))
            Next

            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5006")
        End Try

    End Sub

End Class
