' Copies every row of the bill3 table, read through CSSD, into bill3 records one row at a time
' through insert_record171. invoic_pay_re does all the work. Radio buttons choose between the full
' table and a bdate range, and whether to call delet_record1 first. A SqlDataAdapter fills a
' DataSet, and a loop then passes each row's columns as strings while Sppr and ppr drive
' ProgressBar1. The form-level fields below hold the adapter, the filled DataSet, the current row
' and the last row index across those steps.
Imports System.Data.SqlClient
Imports JbsaPrintDataGridView
Partial Public Class Form57
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilt on every call of invoic_pay_re, so each run uses a fresh adapter for whichever query
    ''' text the radio buttons selected.
    ''' </summary>
    Dim data_adapter18 As SqlDataAdapter
    ''' <summary>
    ''' Replaced by a new DataSet on every run, so rows from an earlier run never mix with the
    ''' current one.
    ''' </summary>
    Dim data_set18 As DataSet
    Dim data_row18 As DataRow
    ''' <summary>
    ''' Index of the last fetched row, not the row count; it is -1 when the query returns nothing,
    ''' which makes both the delete step and the copy loop skip.
    ''' </summary>
    Dim kk18 As Integer
    ''' <summary>
    ''' Reads, optionally deletes, then copies, strictly in that order; the fill completes before
    ''' delet_record1 is called, so the loop works from the rows already held in data_set18.
    ''' </summary>
    Sub invoic_pay_re()
        Try
            ' If neither RadioButton18 nor RadioButton19 is checked, strSQL18 keeps whatever text
            ' it held before this call.
            If RadioButton18.Checked = True Then
                strSQL18 = "select * from bill3 order by bnumber"
            ElseIf RadioButton19.Checked = True Then
                ' Both bounds are inclusive and results come back sorted by bnumber, so rows are
                ' inserted in bnumber order.
                strSQL18 = "select * from bill3 where bdate >= @strtdate " &
                   "and bdate <= @enddate order by bnumber"
            End If
            ' Fill opens the CSSD connection itself when it is closed and closes it again
            ' afterwards.
            data_adapter18 = New SqlDataAdapter(strSQL18, CSSD)
            ' Both parameters are added for either query; the unfiltered text does not reference
            ' them. If turns a Nothing strtdate or enddate into an empty string before it is
            ' passed.
            data_adapter18.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter18.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set18 = New DataSet
            data_adapter18.Fill(data_set18)
            ' Example: three fetched rows give kk18 = 2, so the loop below runs for i5 = 0, 1, 2;
            ' zero rows give -1.
            kk18 = data_set18.Tables(0).Rows.Count - 1
            ' The delete call also needs at least one fetched row, so an empty result never
            ' triggers delet_record1 and then inserts nothing.
            If RadioButton23.Checked = True Then
                If kk18 >= 0 Then
                    Call delet_record1("bill3")
                End If
            End If
            If kk18 >= 0 Then
                For i5 = 0 To kk18
                    data_row18 = data_set18.Tables(0).Rows(i5)
                    ' Sppr receives the current index and the last index and is called before ppr
                    ' is read, so the bar shows progress for the row about to be inserted.
                    Call Sppr(i5, kk18)
                    ' Setting ProgressBar1.Value outside its Minimum to Maximum range throws, and
                    ' the Catch below would then stop the copy at this row.
                    ProgressBar1.Value = ppr
                    ' Arguments are positional and must follow insert_record171's parameter order.
                    ' Each value goes through ToString, which turns DBNull into "".
                    Call insert_record171("bill3", data_row18("bnumber").ToString, data_row18("acount").ToString,
                data_row18("material").ToString, data_row18("amo1").ToString, data_row18("ppu1").ToString,
                data_row18("sum1").ToString, data_row18("amo2").ToString, data_row18("ppu2").ToString,
                data_row18("sum2").ToString, data_row18("amo3").ToString, data_row18("ppu3").ToString,
                data_row18("sum3").ToString, data_row18("amo4").ToString, data_row18("ppu4").ToString,
                data_row18("sum4").ToString, data_row18("amo5").ToString, data_row18("ppu5").ToString,
                data_row18("sum5").ToString, data_row18("amo6").ToString, data_row18("ppu6").ToString,
                data_row18("sum6").ToString, data_row18("kind").ToString, data_row18("a_out").ToString,
                data_row18("a_in").ToString, data_row18("ppu").ToString, data_row18("s_house").ToString,
                data_row18("discount").ToString, data_row18("c_amount").ToString, data_row18("bdate").ToString,
                data_row18("payway").ToString, data_row18("bkind").ToString, data_row18("price").ToString, data_row18("mmed").ToString,
                data_row18("declaration").ToString, data_row18("scubnum").ToString, data_row18("fdiscount").ToString, data_row18("diskind").ToString,
                data_row18("msum").ToString, data_row18("profit").ToString, data_row18("transport").ToString, data_row18("place").ToString,
                data_row18("amo").ToString, data_row18("unite").ToString, data_row18("bname").ToString,
                data_row18("brank").ToString, data_row18("perprof").ToString, data_row18("gprof").ToString,
                data_row18("lpay").ToString, data_row18("lsel").ToString, data_row18("aco_bal").ToString,
                data_row18("opp_aco").ToString, data_row18("carde").ToString, data_row18("agent").ToString,
                data_row18("m_center").ToString, data_row18("m_discount").ToString, data_row18("m_tran").ToString,
                data_row18("v_end").ToString, data_row18("orderz").ToString, data_row18("bill1").ToString,
                data_row18("bill2").ToString, data_row18("bill3").ToString, data_row18("bill4").ToString,
                data_row18("bill5").ToString, data_row18("bill6").ToString, data_row18("bill7").ToString,
                data_row18("bill8").ToString, data_row18("bill9").ToString, data_row18("bill10").ToString,
                data_row18("bill11").ToString, data_row18("bill12").ToString, data_row18("bill13").ToString,
                data_row18("bill14").ToString, data_row18("bill15").ToString, data_row18("bill16").ToString,
                data_row18("bill17").ToString, data_row18("bill18").ToString, data_row18("bill19").ToString,
                data_row18("bill20").ToString, data_row18("bill21").ToString, data_row18("bill22").ToString,
                data_row18("bill23").ToString, data_row18("bill24").ToString, data_row18("bill25").ToString,
                data_row18("bill26").ToString, data_row18("bill27").ToString, data_row18("bill28").ToString,
                data_row18("bill29").ToString, data_row18("bill30").ToString, data_row18("bill31").ToString,
                data_row18("bill32").ToString, data_row18("bill33").ToString, data_row18("bill34").ToString,
                data_row18("bill35").ToString, data_row18("bill36").ToString, data_row18("bill37").ToString,
                data_row18("bill38").ToString, data_row18("bill39").ToString, data_row18("bill40").ToString,
                data_row18("bill41").ToString, data_row18("bill42").ToString, data_row18("bill43").ToString,
                data_row18("bill44").ToString, data_row18("bill45").ToString, data_row18("bill46").ToString,
                data_row18("bill47").ToString, data_row18("bill48").ToString, data_row18("bill49").ToString,
                data_row18("bill50").ToString, data_row18("bill51").ToString, data_row18("bill52").ToString,
                data_row18("bill53").ToString, data_row18("bill54").ToString, data_row18("bill55").ToString,
                data_row18("bill56").ToString, data_row18("bill57").ToString, data_row18("bill58").ToString,
                data_row18("bill59").ToString, data_row18("bill60").ToString, data_row18("bill61").ToString,
                data_row18("bill62").ToString, data_row18("bill63").ToString, data_row18("bill64").ToString,
                data_row18("bill65").ToString, data_row18("bill66").ToString, data_row18("bill67").ToString,
                data_row18("bill68").ToString, data_row18("bill69").ToString, data_row18("bill70").ToString,
                data_row18("bill71").ToString, data_row18("bill72").ToString, data_row18("bill73").ToString,
                data_row18("bill74").ToString, data_row18("bill75").ToString, data_row18("bill76").ToString,
                data_row18("bill77").ToString, data_row18("bill78").ToString, data_row18("bill79").ToString,
                data_row18("bill80").ToString, data_row18("bill81").ToString, data_row18("bill82").ToString,
                data_row18("bill83").ToString, data_row18("bill84").ToString, data_row18("bill85").ToString,
                data_row18("bill86").ToString, data_row18("bill87").ToString, data_row18("bill88").ToString,
                data_row18("bill89").ToString, data_row18("bill90").ToString, data_row18("bill91").ToString,
                data_row18("bill92").ToString, data_row18("bill93").ToString, data_row18("bill94").ToString,
                data_row18("bill95").ToString, data_row18("bill96").ToString, data_row18("bill97").ToString,
                data_row18("bill98").ToString, data_row18("bill99").ToString, data_row18("bill100").ToString,
                data_row18("bill101").ToString, data_row18("bill102").ToString, data_row18("bill103").ToString,
                data_row18("bill104").ToString, data_row18("bill105").ToString, data_row18("bill106").ToString,
                data_row18("bill107").ToString, data_row18("bill108").ToString, data_row18("bill109").ToString,
                data_row18("bill110").ToString, data_row18("bill111").ToString, data_row18("bill112").ToString,
                data_row18("bill113").ToString, data_row18("bill114").ToString, data_row18("bill115").ToString,
                data_row18("bill116").ToString, data_row18("bill117").ToString, data_row18("bill118").ToString,
                data_row18("bill119").ToString, data_row18("bill120").ToString, data_row18("bill121").ToString,
                data_row18("bill122").ToString, data_row18("bill123").ToString, data_row18("bill124").ToString,
                data_row18("bill125").ToString, data_row18("bill126").ToString, data_row18("bill127").ToString,
                data_row18("bill128").ToString, data_row18("bill129").ToString, data_row18("bill130").ToString,
                data_row18("bill131").ToString, data_row18("bill132").ToString, data_row18("bill133").ToString,
                data_row18("bill134").ToString, data_row18("bill135").ToString, data_row18("bill136").ToString,
                data_row18("bill137").ToString, data_row18("bill138").ToString, data_row18("bill139").ToString,
                data_row18("bill140").ToString, data_row18("bill141").ToString, data_row18("bill142").ToString,
                data_row18("bill143").ToString, data_row18("bill144").ToString, data_row18("bill145").ToString,
                data_row18("bill146").ToString, data_row18("bill147").ToString, data_row18("bill148").ToString,
                data_row18("bill149").ToString, data_row18("bill150").ToString, data_row18("bill151").ToString,
                data_row18("bill152").ToString, data_row18("bill153").ToString, data_row18("bill154").ToString,
                data_row18("bill155").ToString, data_row18("bill156").ToString, data_row18("bill157").ToString)
                Next
            End If
            ' Reached only when the whole loop finishes; after an exception the bar keeps its last
            ' value.
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' Any failure in the query, the delete call, a column lookup or an insert ends the
            ' method here. Rows inserted before the failure are not undone by this method.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1619")
        End Try
    End Sub

End Class
