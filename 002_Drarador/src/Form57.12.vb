Imports System.Data.SqlClient
Partial Public Class Form57
    Inherits System.Windows.Forms.Form

#Region "find bills"
    ''' <summary>
    ''' Re-copies every open row (bill31 = '') that matches the chosen filters: reads them all,
    ''' optionally clears the open rows, then inserts each one again in bnumber order.
    ''' </summary>
    Public Sub invoic_pay1()
        Dim k18, i8 As Integer
        Dim cadr As Integer
        '-------------------------------------(قيم المخزن)------
        Try
            ' RadioButton30 means no value filter and RadioButton31 means a minimum bill40 taken
            ' from ComboBox5. Inside each, RadioButton18 means any date and RadioButton19 means
            ' the strtdate to enddate range. If no pair matches, strSQL18 keeps whatever an
            ' earlier call left in it.
            If RadioButton30.Checked = True Then
                If RadioButton18.Checked = True Then
                    strSQL18 = "select * from bill2 where bill31='' order by bnumber"
                Else
                    If RadioButton19.Checked = True Then
                        ' Both date bounds are inclusive. strtdate and enddate are public, so the
                        ' caller must set them before choosing RadioButton19.
                        strSQL18 = "select * from bill2 where bill31='' and bdate >= @strtdate and bdate <= @enddate order by bnumber"
                    End If
                End If
            ElseIf RadioButton31.Checked = True Then
                If RadioButton18.Checked = True Then
                    strSQL18 = "select * from bill2 where bill40 >= @bill40 and bill31='' order by bnumber"
                Else
                    If RadioButton19.Checked = True Then
                        strSQL18 = "select * from bill2 where bill40 >= @bill40 and bill31='' and bdate >= @strtdate and bdate <= @enddate order by bnumber"
                    End If
                End If

            End If

            ' The adapter gets the connection string in CSSD and opens and closes its own
            ' connection around Fill.
            data_adapter18 = New SqlDataAdapter(strSQL18, CSSD)
            ' All three parameters are added whichever query was chosen; a query simply leaves
            ' unused ones unread. If(..., "") turns a Nothing date into an empty string so the
            ' parameter still carries a value.
            data_adapter18.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter18.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            ' ComboBox5.Text is sent as text, so the bill40 comparison runs on whatever type the
            ' server makes of that string.
            data_adapter18.SelectCommand.Parameters.AddWithValue("@bill40", ComboBox5.Text)
            data_set18 = New DataSet
            data_adapter18.Fill(data_set18)
            ' kk18 is the last row index, not the count. For example, 3 rows give kk18 = 2 and the
            ' loop runs i5 = 0, 1, 2; no rows give -1 and skip everything below.
            kk18 = data_set18.Tables(0).Rows.Count - 1
            ' The clear step comes only after Fill, so the rows to reinsert are already held in
            ' data_set18 and the deletion does not touch those copies. It is also skipped when
            ' nothing matched, so an empty search never empties the table. Without RadioButton23,
            ' nothing is removed before the inserts.
            If RadioButton23.Checked = True Then
                If kk18 >= 0 Then
                    delet_record4("bill2", "bill31", "")
                End If
            End If
            If kk18 >= 0 Then
                ' i5 and kk18 are form-level fields, not locals, so anything that runs during
                ' DoEvents sees and shares the live loop position.
                For i5 = 0 To kk18
                    data_row18 = data_set18.Tables(0).Rows(i5)
                    ' ppr is read right after Sppr(i5, kk18), so the bar shows this row's position
                    ' out of the last index.
                    Sppr(i5, kk18)
                    ProgressBar1.Value = ppr
                    ' DoEvents lets the form repaint the bar during the loop. It also lets other
                    ' events on this form run in the middle of the loop; ButtonX1 stays disabled
                    ' meanwhile, so a second click cannot start another import.
                    Application.DoEvents()
                    ' The values are passed by position, so this list must follow
                    ' insert_record171's parameter order exactly: bill1 through bill157 come after
                    ' orderz. bill31 is passed through unchanged, so each reinserted row keeps the
                    ' value that made it match bill31 = ''.
                    Call insert_record171("bill2",
                                      data_row18("bnumber"),
                                      data_row18("acount"),
                                      data_row18("material"),
                                      data_row18("amo1"),
                                      data_row18("ppu1"),
                                      data_row18("sum1"),
                                      data_row18("amo2"),
                                      data_row18("ppu2"),
                                      data_row18("sum2"),
                                      data_row18("amo3"),
                                      data_row18("ppu3"),
                                      data_row18("sum3"),
                                      data_row18("amo4"),
                                      data_row18("ppu4"),
                                      data_row18("sum4"),
                                      data_row18("amo5"),
                                      data_row18("ppu5"),
                                      data_row18("sum5"),
                                      data_row18("amo6"),
                                      data_row18("ppu6"),
                                      data_row18("sum6"),
                                      data_row18("kind"),
                                      data_row18("a_out"),
                                      data_row18("a_in"),
                                      data_row18("ppu"),
                                      data_row18("s_house"),
                                      data_row18("discount"),
                                      data_row18("c_amount"),
                                      data_row18("bdate"),
                                      data_row18("payway"),
                                      data_row18("bkind"),
                                      data_row18("price"),
                                      data_row18("mmed"),
                                      data_row18("declaration"),
                                      data_row18("scubnum"),
                                      data_row18("fdiscount"),
                                      data_row18("diskind"),
                                      data_row18("msum"),
                                      data_row18("profit"),
                                      data_row18("transport"),
                                      data_row18("place"),
                                      data_row18("amo"),
                                      data_row18("unite"),
                                      data_row18("bname"),
                                      data_row18("brank"),
                                      data_row18("perprof"),
                                      data_row18("gprof"),
                                      data_row18("lpay"),
                                      data_row18("lsel"),
                                      data_row18("aco_bal"),
                                      data_row18("opp_aco"),
                                      data_row18("carde"),
                                      data_row18("agent"),
                                      data_row18("m_center"),
                                      data_row18("m_discount"),
                                      data_row18("m_tran"),
                                      data_row18("v_end"),
                                      data_row18("orderz"),
                                      data_row18("bill1"),
                                      data_row18("bill2"),
                                      data_row18("bill3"),
                                      data_row18("bill4"),
                                      data_row18("bill5"),
                                      data_row18("bill6"),
                                      data_row18("bill7"),
                                      data_row18("bill8"),
                                      data_row18("bill9"),
                                      data_row18("bill10"),
                                      data_row18("bill11"),
                                      data_row18("bill12"),
                                      data_row18("bill13"),
                                      data_row18("bill14"),
                                      data_row18("bill15"),
                                      data_row18("bill16"),
                                      data_row18("bill17"),
                                      data_row18("bill18"),
                                      data_row18("bill19"),
                                      data_row18("bill20"),
                                      data_row18("bill21"),
                                      data_row18("bill22"),
                                      data_row18("bill23"),
                                      data_row18("bill24"),
                                      data_row18("bill25"),
                                      data_row18("bill26"),
                                      data_row18("bill27"),
                                      data_row18("bill28"),
                                      data_row18("bill29"),
                                      data_row18("bill30"),
                                      data_row18("bill31"),
                                      data_row18("bill32"),
                                      data_row18("bill33"),
                                      data_row18("bill34"),
                                      data_row18("bill35"),
                                      data_row18("bill36"),
                                      data_row18("bill37"),
                                      data_row18("bill38"),
                                      data_row18("bill39"),
                                      data_row18("bill40"),
                                      data_row18("bill41"),
                                      data_row18("bill42"),
                                      data_row18("bill43"),
                                      data_row18("bill44"),
                                      data_row18("bill45"),
                                      data_row18("bill46"),
                                      data_row18("bill47"),
                                      data_row18("bill48"),
                                      data_row18("bill49"),
                                      data_row18("bill50"),
                                      data_row18("bill51"),
                                      data_row18("bill52"),
                                      data_row18("bill53"),
                                      data_row18("bill54"),
                                      data_row18("bill55"),
                                      data_row18("bill56"),
                                      data_row18("bill57"),
                                      data_row18("bill58"),
                                      data_row18("bill59"),
                                      data_row18("bill60"),
                                      data_row18("bill61"),
                                      data_row18("bill62"),
                                      data_row18("bill63"),
                                      data_row18("bill64"),
                                      data_row18("bill65"),
                                      data_row18("bill66"),
                                      data_row18("bill67"),
                                      data_row18("bill68"),
                                      data_row18("bill69"),
                                      data_row18("bill70"),
                                      data_row18("bill71"),
                                      data_row18("bill72"),
                                      data_row18("bill73"),
                                      data_row18("bill74"),
                                      data_row18("bill75"),
                                      data_row18("bill76"),
                                      data_row18("bill77"),
                                      data_row18("bill78"),
                                      data_row18("bill79"),
                                      data_row18("bill80"),
                                      data_row18("bill81"),
                                      data_row18("bill82"),
                                      data_row18("bill83"),
                                      data_row18("bill84"),
                                      data_row18("bill85"),
                                      data_row18("bill86"),
                                      data_row18("bill87"),
                                      data_row18("bill88"),
                                      data_row18("bill89"),
                                      data_row18("bill90"),
                                      data_row18("bill91"),
                                      data_row18("bill92"),
                                      data_row18("bill93"),
                                      data_row18("bill94"),
                                      data_row18("bill95"),
                                      data_row18("bill96"),
                                      data_row18("bill97"),
                                      data_row18("bill98"),
                                      data_row18("bill99"),
                                      data_row18("bill100"),
                                      data_row18("bill101"),
                                      data_row18("bill102"),
                                      data_row18("bill103"),
                                      data_row18("bill104"),
                                      data_row18("bill105"),
                                      data_row18("bill106"),
                                      data_row18("bill107"),
                                      data_row18("bill108"),
                                      data_row18("bill109"),
                                      data_row18("bill110"),
                                      data_row18("bill111"),
                                      data_row18("bill112"),
                                      data_row18("bill113"),
                                      data_row18("bill114"),
                                      data_row18("bill115"),
                                      data_row18("bill116"),
                                      data_row18("bill117"),
                                      data_row18("bill118"),
                                      data_row18("bill119"),
                                      data_row18("bill120"),
                                      data_row18("bill121"),
                                      data_row18("bill122"),
                                      data_row18("bill123"),
                                      data_row18("bill124"),
                                      data_row18("bill125"),
                                      data_row18("bill126"),
                                      data_row18("bill127"),
                                      data_row18("bill128"),
                                      data_row18("bill129"),
                                      data_row18("bill130"),
                                      data_row18("bill131"),
                                      data_row18("bill132"),
                                      data_row18("bill133"),
                                      data_row18("bill134"),
                                      data_row18("bill135"),
                                      data_row18("bill136"),
                                      data_row18("bill137"),
                                      data_row18("bill138"),
                                      data_row18("bill139"),
                                      data_row18("bill140"),
                                      data_row18("bill141"),
                                      data_row18("bill142"),
                                      data_row18("bill143"),
                                      data_row18("bill144"),
                                      data_row18("bill145"),
                                      data_row18("bill146"),
                                      data_row18("bill147"),
                                      data_row18("bill148"),
                                      data_row18("bill149"),
                                      data_row18("bill150"),
                                      data_row18("bill151"),
                                      data_row18("bill152"),
                                      data_row18("bill153"),
                                      data_row18("bill154"),
                                      data_row18("bill155"),
                                      data_row18("bill156"),
                                      data_row18("bill157"))
                Next
            End If
            ' Only reached when every insert succeeds; after an exception the bar keeps its last
            ' value.
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' Style 48 is the exclamation icon. The message reports the failure, but this method
            ' undoes neither the clear step nor the inserts already made, so the table may hold
            ' only part of the rows.
            MsgBox(ex.Message, 48, "DorroRio - A1573")
        End Try
    End Sub
#End Region

End Class
