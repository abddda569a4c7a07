' Copies bill rows out of the bill2 table and feeds them one by one to insert_record171.
' invoic_pay1 builds a query from the form's radio buttons: an optional lower limit on bill40
' taken from ComboBox5, and an optional date range from strtdate and enddate. It loads the
' matching rows into data_set18. If RadioButton23 is checked it calls delet_record4 on bill2, then
' passes each loaded row's columns as strings to insert_record171 while ProgressBar1 tracks
' progress. The query text, adapter, data set, current row and last-row index (strSQL18,
' data_adapter18, data_set18, data_row18, kk18) are declared outside this method and are
' overwritten on every run.
Imports System.Data.SqlClient
Partial Public Class Form57
    Inherits System.Windows.Forms.Form

#Region "find bills"
    ''' <summary>
    ''' Runs in a fixed order: choose the query text, fill data_set18, optionally call
    ''' delet_record4, then insert row by row. Because the rows are read into memory before
    ''' delet_record4 runs, the loop still has all of them to work through. Any exception stops the
    ''' remaining steps and only shows a message box. Rows already inserted stay as they are, and
    ''' the progress bar keeps its last value.
    ''' </summary>
    Public Sub invoic_pay1()
        Dim k18, i8 As Integer
        Dim cadr As Integer
        '-------------------------------------(قيم المخزن)------
        Try
            ' RadioButton30 and RadioButton31 decide whether the bill40 filter applies.
            ' RadioButton18 and RadioButton19 decide whether the date range applies. That gives
            ' four possible queries, and every one of them keeps only rows whose bill31 is an
            ' empty string. If neither button of a pair is checked, strSQL18 is not assigned here
            ' and keeps whatever text an earlier run left in it.
            If RadioButton30.Checked = True Then
                ' RadioButton18 means no date limit: every bill2 row with an empty bill31, in
                ' bnumber order.
                If RadioButton18.Checked = True Then
                    strSQL18 = "select * from bill2 where bill31='' order by bnumber"
                Else
                    ' Both ends of the range are inclusive (>= and <=). A row dated exactly on
                    ' strtdate or enddate is included.
                    If RadioButton19.Checked = True Then
                        strSQL18 = "select * from bill2 where bill31='' and bdate >= @strtdate and bdate <= @enddate order by bnumber"
                    End If
                End If
            ElseIf RadioButton31.Checked = True Then
                ' bill40 is compared with >=, so ComboBox5.Text acts as a lower bound and not an
                ' exact match.
                If RadioButton18.Checked = True Then
                    strSQL18 = "select * from bill2 where bill40 >= @bill40 and bill31='' order by bnumber"
                Else
                    ' Combines both filters: bill40 at or above the ComboBox5 value and bdate
                    ' inside the inclusive range.
                    If RadioButton19.Checked = True Then
                        strSQL18 = "select * from bill2 where bill40 >= @bill40 and bill31='' and bdate >= @strtdate and bdate <= @enddate order by bnumber"
                    End If
                End If

            End If

            ' The adapter is built on the CSSD connection with whichever query text was chosen
            ' above. Fill opens and closes that connection itself if it is not already open.
            data_adapter18 = New SqlDataAdapter(strSQL18, CSSD)
            ' All three parameters are always added, even when the chosen query does not refer to
            ' them, so one block serves all four queries. If strtdate or enddate is Nothing, the
            ' If operator passes an empty string instead.
            data_adapter18.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter18.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            ' The text is passed exactly as typed in ComboBox5. The database does the comparison
            ' against bill40.
            data_adapter18.SelectCommand.Parameters.AddWithValue("@bill40", ComboBox5.Text)
            ' A new DataSet is created each run, so rows from an earlier run never mix with this
            ' one. The query result lands in Tables(0).
            data_set18 = New DataSet
            data_adapter18.Fill(data_set18)
            ' kk18 holds the index of the last row, not the count. With 5 rows it is 4, and with
            ' no rows it is -1. That is why the checks below use >= 0.
            kk18 = data_set18.Tables(0).Rows.Count - 1
            ' RadioButton23 adds a delete step before the inserts. It is skipped when the query
            ' found nothing, so an empty result leaves bill2 untouched.
            If RadioButton23.Checked = True Then
                If kk18 >= 0 Then
                    ' The table, column and value given here (bill2, bill31, empty string) match
                    ' the condition every query above filters on. The rows being copied are
                    ' already held in data_set18, so this call cannot remove them from the loop.
                    delet_record4("bill2", "bill31", "")
                End If
            End If
            ' Guard against an empty result. For i5 = 0 To -1 would run zero times anyway, but
            ' this keeps the whole loop, including the progress updates, out of that case.
            If kk18 >= 0 Then
                ' Rows are visited in the query's bnumber order, so insert_record171 receives them
                ' in ascending bill number.
                For i5 = 0 To kk18
                    data_row18 = data_set18.Tables(0).Rows(i5)
                    ' Sppr gets the current index and the last index. The progress bar then reads
                    ' ppr after the call. For 5 rows the calls are Sppr(0, 4) through Sppr(4, 4).
                    Sppr(i5, kk18)
                    ' Assigning a value outside the bar's Minimum to Maximum range throws an
                    ' exception. That exception would end the import through the Catch block
                    ' below.
                    ProgressBar1.Value = ppr
                    ' DoEvents lets the form repaint the bar during the loop. It also lets other
                    ' events on this form run in the middle of the loop; ButtonX1 stays disabled
                    ' meanwhile, so a second click cannot start another import.
                    Application.DoEvents()
                    ' The first argument is the table name. The rest are the row's columns in a
                    ' fixed order: the named bill fields, then bill1 through bill157. Any change
                    ' to insert_record171's parameter list must keep this order. Each value goes
                    ' through ToString, so a database NULL (DBNull) arrives as an empty string and
                    ' numbers and dates arrive as text.
                    Call insert_record171("bill2",
                                      data_row18("bnumber").ToString,
                                      data_row18("acount").ToString,
                                      data_row18("material").ToString,
                                      data_row18("amo1").ToString,
                                      data_row18("ppu1").ToString,
                                      data_row18("sum1").ToString,
                                      data_row18("amo2").ToString,
                                      data_row18("ppu2").ToString,
                                      data_row18("sum2").ToString,
                                      data_row18("amo3").ToString,
                                      data_row18("ppu3").ToString,
                                      data_row18("sum3").ToString,
                                      data_row18("amo4").ToString,
                                      data_row18("ppu4").ToString,
                                      data_row18("sum4").ToString,
                                      data_row18("amo5").ToString,
                                      data_row18("ppu5").ToString,
                                      data_row18("sum5").ToString,
                                      data_row18("amo6").ToString,
                                      data_row18("ppu6").ToString,
                                      data_row18("sum6").ToString,
                                      data_row18("kind").ToString,
                                      data_row18("a_out").ToString,
                                      data_row18("a_in").ToString,
                                      data_row18("ppu").ToString,
                                      data_row18("s_house").ToString,
                                      data_row18("discount").ToString,
                                      data_row18("c_amount").ToString,
                                      data_row18("bdate").ToString,
                                      data_row18("payway").ToString,
                                      data_row18("bkind").ToString,
                                      data_row18("price").ToString,
                                      data_row18("mmed").ToString,
                                      data_row18("declaration").ToString,
                                      data_row18("scubnum").ToString,
                                      data_row18("fdiscount").ToString,
                                      data_row18("diskind").ToString,
                                      data_row18("msum").ToString,
                                      data_row18("profit").ToString,
                                      data_row18("transport").ToString,
                                      data_row18("place").ToString,
                                      data_row18("amo").ToString,
                                      data_row18("unite").ToString,
                                      data_row18("bname").ToString,
                                      data_row18("brank").ToString,
                                      data_row18("perprof").ToString,
                                      data_row18("gprof").ToString,
                                      data_row18("lpay").ToString,
                                      data_row18("lsel").ToString,
                                      data_row18("aco_bal").ToString,
                                      data_row18("opp_aco").ToString,
                                      data_row18("carde").ToString,
                                      data_row18("agent").ToString,
                                      data_row18("m_center").ToString,
                                      data_row18("m_discount").ToString,
                                      data_row18("m_tran").ToString,
                                      data_row18("v_end").ToString,
                                      data_row18("orderz").ToString,
                                      data_row18("bill1").ToString,
                                      data_row18("bill2").ToString,
                                      data_row18("bill3").ToString,
                                      data_row18("bill4").ToString,
                                      data_row18("bill5").ToString,
                                      data_row18("bill6").ToString,
                                      data_row18("bill7").ToString,
                                      data_row18("bill8").ToString,
                                      data_row18("bill9").ToString,
                                      data_row18("bill10").ToString,
                                      data_row18("bill11").ToString,
                                      data_row18("bill12").ToString,
                                      data_row18("bill13").ToString,
                                      data_row18("bill14").ToString,
                                      data_row18("bill15").ToString,
                                      data_row18("bill16").ToString,
                                      data_row18("bill17").ToString,
                                      data_row18("bill18").ToString,
                                      data_row18("bill19").ToString,
                                      data_row18("bill20").ToString,
                                      data_row18("bill21").ToString,
                                      data_row18("bill22").ToString,
                                      data_row18("bill23").ToString,
                                      data_row18("bill24").ToString,
                                      data_row18("bill25").ToString,
                                      data_row18("bill26").ToString,
                                      data_row18("bill27").ToString,
                                      data_row18("bill28").ToString,
                                      data_row18("bill29").ToString,
                                      data_row18("bill30").ToString,
                                      data_row18("bill31").ToString,
                                      data_row18("bill32").ToString,
                                      data_row18("bill33").ToString,
                                      data_row18("bill34").ToString,
                                      data_row18("bill35").ToString,
                                      data_row18("bill36").ToString,
                                      data_row18("bill37").ToString,
                                      data_row18("bill38").ToString,
                                      data_row18("bill39").ToString,
                                      data_row18("bill40").ToString,
                                      data_row18("bill41").ToString,
                                      data_row18("bill42").ToString,
                                      data_row18("bill43").ToString,
                                      data_row18("bill44").ToString,
                                      data_row18("bill45").ToString,
                                      data_row18("bill46").ToString,
                                      data_row18("bill47").ToString,
                                      data_row18("bill48").ToString,
                                      data_row18("bill49").ToString,
                                      data_row18("bill50").ToString,
                                      data_row18("bill51").ToString,
                                      data_row18("bill52").ToString,
                                      data_row18("bill53").ToString,
                                      data_row18("bill54").ToString,
                                      data_row18("bill55").ToString,
                                      data_row18("bill56").ToString,
                                      data_row18("bill57").ToString,
                                      data_row18("bill58").ToString,
                                      data_row18("bill59").ToString,
                                      data_row18("bill60").ToString,
                                      data_row18("bill61").ToString,
                                      data_row18("bill62").ToString,
                                      data_row18("bill63").ToString,
                                      data_row18("bill64").ToString,
                                      data_row18("bill65").ToString,
                                      data_row18("bill66").ToString,
                                      data_row18("bill67").ToString,
                                      data_row18("bill68").ToString,
                                      data_row18("bill69").ToString,
                                      data_row18("bill70").ToString,
                                      data_row18("bill71").ToString,
                                      data_row18("bill72").ToString,
                                      data_row18("bill73").ToString,
                                      data_row18("bill74").ToString,
                                      data_row18("bill75").ToString,
                                      data_row18("bill76").ToString,
                                      data_row18("bill77").ToString,
                                      data_row18("bill78").ToString,
                                      data_row18("bill79").ToString,
                                      data_row18("bill80").ToString,
                                      data_row18("bill81").ToString,
                                      data_row18("bill82").ToString,
                                      data_row18("bill83").ToString,
                                      data_row18("bill84").ToString,
                                      data_row18("bill85").ToString,
                                      data_row18("bill86").ToString,
                                      data_row18("bill87").ToString,
                                      data_row18("bill88").ToString,
                                      data_row18("bill89").ToString,
                                      data_row18("bill90").ToString,
                                      data_row18("bill91").ToString,
                                      data_row18("bill92").ToString,
                                      data_row18("bill93").ToString,
                                      data_row18("bill94").ToString,
                                      data_row18("bill95").ToString,
                                      data_row18("bill96").ToString,
                                      data_row18("bill97").ToString,
                                      data_row18("bill98").ToString,
                                      data_row18("bill99").ToString,
                                      data_row18("bill100").ToString,
                                      data_row18("bill101").ToString,
                                      data_row18("bill102").ToString,
                                      data_row18("bill103").ToString,
                                      data_row18("bill104").ToString,
                                      data_row18("bill105").ToString,
                                      data_row18("bill106").ToString,
                                      data_row18("bill107").ToString,
                                      data_row18("bill108").ToString,
                                      data_row18("bill109").ToString,
                                      data_row18("bill110").ToString,
                                      data_row18("bill111").ToString,
                                      data_row18("bill112").ToString,
                                      data_row18("bill113").ToString,
                                      data_row18("bill114").ToString,
                                      data_row18("bill115").ToString,
                                      data_row18("bill116").ToString,
                                      data_row18("bill117").ToString,
                                      data_row18("bill118").ToString,
                                      data_row18("bill119").ToString,
                                      data_row18("bill120").ToString,
                                      data_row18("bill121").ToString,
                                      data_row18("bill122").ToString,
                                      data_row18("bill123").ToString,
                                      data_row18("bill124").ToString,
                                      data_row18("bill125").ToString,
                                      data_row18("bill126").ToString,
                                      data_row18("bill127").ToString,
                                      data_row18("bill128").ToString,
                                      data_row18("bill129").ToString,
                                      data_row18("bill130").ToString,
                                      data_row18("bill131").ToString,
                                      data_row18("bill132").ToString,
                                      data_row18("bill133").ToString,
                                      data_row18("bill134").ToString,
                                      data_row18("bill135").ToString,
                                      data_row18("bill136").ToString,
                                      data_row18("bill137").ToString,
                                      data_row18("bill138").ToString,
                                      data_row18("bill139").ToString,
                                      data_row18("bill140").ToString,
                                      data_row18("bill141").ToString,
                                      data_row18("bill142").ToString,
                                      data_row18("bill143").ToString,
                                      data_row18("bill144").ToString,
                                      data_row18("bill145").ToString,
                                      data_row18("bill146").ToString,
                                      data_row18("bill147").ToString,
                                      data_row18("bill148").ToString,
                                      data_row18("bill149").ToString,
                                      data_row18("bill150").ToString,
                                      data_row18("bill151").ToString,
                                      data_row18("bill152").ToString,
                                      data_row18("bill153").ToString,
                                      data_row18("bill154").ToString,
                                      data_row18("bill155").ToString,
                                      data_row18("bill156").ToString,
                                      data_row18("bill157").ToString)
                Next
            End If
            ' The bar is reset only after the loop finishes normally. An exception skips this
            ' line, and the bar stays at the value it last showed.
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' 48 is the exclamation icon style for MsgBox. The error code in the title is the only
            ' sign of which routine failed, because the exception is not rethrown.
            MsgBox(ex.Message, 48, "DorroRio - A1573")
        End Try
    End Sub
#End Region

End Class
