' Copies invoice rows from one database to another through SQL Server. invoic_sel reads table
' "bill" and invoic_first reads table "bill5", using the connection string CSSD, and each row is
' passed column by column to an insert helper. insert_record171 is one such helper: it builds a
' parameterized INSERT for the CSUD connection. Both reading methods share the form-level fields
' strSQL18, data_adapter18, data_set18, kk18 and data_row18, so running one overwrites the other's
' state. RadioButton18 and RadioButton19 choose between all rows and a date range, and
' RadioButton23 makes delet_record1 run on the table before the copy.
Imports System.Data.SqlClient
Partial Public Class Form57
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one row of 215 text values into table_name and opens and closes its own connection.
    ''' Errors are shown in a message box and are not passed back, so the caller cannot tell whether
    ''' the row was written.
    ''' </summary>
    Public Sub insert_record171(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String, ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String, ByVal t215 As String)
        ' The oCmd field is replaced on each call and only carries the new connection. No
        ' connection stays open or is shared between calls.
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        ' The array is zero-based, so argument t1 becomes @p0 and t215 becomes @p214.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140, t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160, t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180, t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200, t201, t202, t203, t204, t205, t206, t207, t208, t209, t210, t211, t212, t213, t214, t215}
        ' There is no column list, so SQL Server matches the values to the table's columns by
        ' position. The number and order of the arguments must follow the table's column layout.
        Dim str As String = "insert into " & table_name & " values ( "
        For k As Integer = 0 To values.Length - 1
            ' A comma goes before every placeholder except the first. With three values the text
            ' would read "insert into T values ( @p0,@p1,@p2)", and here it runs to @p214.
            If k > 0 Then str &= ","
            str &= "@p" & k
        Next
        str &= ")"
        ' The command runs on the connection made for oCmd above, which is opened inside the Try.
        Dim oSqlCommand As New SqlCommand(str, oCmd.Connection)
        For k As Integer = 0 To values.Length - 1
            ' A Nothing argument is sent as an empty string rather than NULL, so every parameter
            ' carries a value. AddWithValue with a String creates a text parameter, and SQL Server
            ' converts it to each column's type during the insert.
            oSqlCommand.Parameters.AddWithValue("@p" & k, If(values(k), String.Empty))
        Next
        Try
            ' Open is inside the Try, so a failed connection is reported through the same message
            ' box as a failed insert.
            oCmd.Connection.Open()
            oSqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly + vbDefaultButton1, "DorroRio - A1574")
        Finally
            ' This runs on success and on failure. Closing a connection that never opened is
            ' allowed, so a failed Open does not raise a second error here.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads "bill" from the CSSD database and hands each row to insert_record170, which takes the
    ''' table name and 170 values: 58 named columns followed by bill1 to bill112. A progress bar is
    ''' updated as the rows go through.
    ''' </summary>
    Public Sub invoic_sel()
        Try
            ' If neither radio button is checked, strSQL18 keeps its text from the last run of
            ' either method, and that query runs again.
            If RadioButton18.Checked = True Then
                strSQL18 = "select * from bill order by bnumber"
            ElseIf RadioButton19.Checked = True Then
                ' Both date bounds are inclusive. A row with bdate equal to enddate is included.
                strSQL18 = "select * from bill where bdate >= @strtdate and bdate <= @enddate order by bnumber"
            End If
            ' The source is CSSD, a different connection-string field from the CSUD used by
            ' insert_record171.
            data_adapter18 = New SqlDataAdapter(strSQL18, CSSD)
            ' The bounds are sent as text, and SQL Server converts them for the comparison with
            ' bdate. Both parameters are added even when the query has no date filter and does not
            ' use them.
            data_adapter18.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, String.Empty))
            data_adapter18.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, String.Empty))
            data_set18 = New DataSet
            ' Fill opens and closes the adapter's connection itself, because the connection is not
            ' opened here.
            data_adapter18.Fill(data_set18)
            ' kk18 holds the index of the last row, not the row count. An empty result gives -1,
            ' and the checks below use that.
            kk18 = data_set18.Tables(0).Rows.Count - 1
            If RadioButton23.Checked = True Then
                ' delet_record1 runs only when the source returned at least one row and always
                ' before any insert. An empty selection therefore never reaches it.
                If kk18 >= 0 Then
                    delet_record1("bill")
                End If
            End If
            If kk18 >= 0 Then
                ' The loop runs from 0 to kk18 inclusive, so every fetched row is visited once, in
                ' bnumber order.
                For i5 = 0 To kk18
                    data_row18 = data_set18.Tables(0).Rows(i5)
                    ' Module13.Sppr gets the current index and the last index, and ppr is read
                    ' right after it. ProgressBar1 throws if ppr falls outside its Minimum to
                    ' Maximum range, and the Catch below would then stop the copy.
                    Call Module13.Sppr(i5, kk18)
                    ' If a column holds a date or number, its ToString text uses the current
                    ' culture, and the target must accept that text.
                    ProgressBar1.Value = ppr
                    ' Each value goes through ToString, which turns DBNull into "". A column name
                    ' missing from "bill" throws and ends the loop at that row.
                    insert_record170("bill", data_row18.Item("bnumber").ToString, data_row18.Item("acount").ToString, data_row18.Item("material").ToString, data_row18.Item("amo1").ToString, data_row18.Item("ppu1").ToString, data_row18.Item("sum1").ToString, data_row18.Item("amo2").ToString, data_row18.Item("ppu2").ToString, data_row18.Item("sum2").ToString, data_row18.Item("amo3").ToString, data_row18.Item("ppu3").ToString, data_row18.Item("sum3").ToString, data_row18.Item("amo4").ToString, data_row18.Item("ppu4").ToString, data_row18.Item("sum4").ToString, data_row18.Item("amo5").ToString, data_row18.Item("ppu5").ToString, data_row18.Item("sum5").ToString, data_row18.Item("amo6").ToString, data_row18.Item("ppu6").ToString, data_row18.Item("sum6").ToString, data_row18.Item("kind").ToString, data_row18.Item("a_out").ToString, data_row18.Item("a_in").ToString, data_row18.Item("ppu").ToString, data_row18.Item("s_house").ToString, data_row18.Item("discount").ToString, data_row18.Item("c_amount").ToString, data_row18.Item("bdate").ToString, data_row18.Item("payway").ToString, data_row18.Item("bkind").ToString, data_row18.Item("price").ToString, data_row18.Item("mmed").ToString, data_row18.Item("declaration").ToString, data_row18.Item("scubnum").ToString, data_row18.Item("fdiscount").ToString, data_row18.Item("diskind").ToString, data_row18.Item("msum").ToString, data_row18.Item("profit").ToString, data_row18.Item("transport").ToString, data_row18.Item("place").ToString, data_row18.Item("amo").ToString, data_row18.Item("unite").ToString, data_row18.Item("bname").ToString, data_row18.Item("brank").ToString, data_row18.Item("perprof").ToString, data_row18.Item("gprof").ToString, data_row18.Item("lpay").ToString, data_row18.Item("lsel").ToString, data_row18.Item("aco_bal").ToString, data_row18.Item("opp_aco").ToString, data_row18.Item("carde").ToString, data_row18.Item("agent").ToString, data_row18.Item("m_center").ToString, data_row18.Item("m_discount").ToString, data_row18.Item("m_tran").ToString, data_row18.Item("v_end").ToString, data_row18.Item("orderz").ToString, data_row18.Item("bill1").ToString, data_row18.Item("bill2").ToString, data_row18.Item("bill3").ToString, data_row18.Item("bill4").ToString, data_row18.Item("bill5").ToString, data_row18.Item("bill6").ToString, data_row18.Item("bill7").ToString, data_row18.Item("bill8").ToString, data_row18.Item("bill9").ToString, data_row18.Item("bill10").ToString, data_row18.Item("bill11").ToString, data_row18.Item("bill12").ToString, data_row18.Item("bill13").ToString, data_row18.Item("bill14").ToString, data_row18.Item("bill15").ToString, data_row18.Item("bill16").ToString, data_row18.Item("bill17").ToString, data_row18.Item("bill18").ToString, data_row18.Item("bill19").ToString, data_row18.Item("bill20").ToString, data_row18.Item("bill21").ToString, data_row18.Item("bill22").ToString, data_row18.Item("bill23").ToString, data_row18.Item("bill24").ToString, data_row18.Item("bill25").ToString, data_row18.Item("bill26").ToString, data_row18.Item("bill27").ToString, data_row18.Item("bill28").ToString, data_row18.Item("bill29").ToString, data_row18.Item("bill30").ToString, data_row18.Item("bill31").ToString, data_row18.Item("bill32").ToString, data_row18.Item("bill33").ToString, data_row18.Item("bill34").ToString, data_row18.Item("bill35").ToString, data_row18.Item("bill36").ToString, data_row18.Item("bill37").ToString, data_row18.Item("bill38").ToString, data_row18.Item("bill39").ToString, data_row18.Item("bill40").ToString, data_row18.Item("bill41").ToString, data_row18.Item("bill42").ToString, data_row18.Item("bill43").ToString, data_row18.Item("bill44").ToString, data_row18.Item("bill45").ToString, data_row18.Item("bill46").ToString, data_row18.Item("bill47").ToString, data_row18.Item("bill48").ToString, data_row18.Item("bill49").ToString, data_row18.Item("bill50").ToString, data_row18.Item("bill51").ToString, data_row18.Item("bill52").ToString, data_row18.Item("bill53").ToString, data_row18.Item("bill54").ToString, data_row18.Item("bill55").ToString, data_row18.Item("bill56").ToString, data_row18.Item("bill57").ToString, data_row18.Item("bill58").ToString, data_row18.Item("bill59").ToString, data_row18.Item("bill60").ToString, data_row18.Item("bill61").ToString, data_row18.Item("bill62").ToString, data_row18.Item("bill63").ToString, data_row18.Item("bill64").ToString, data_row18.Item("bill65").ToString, data_row18.Item("bill66").ToString, data_row18.Item("bill67").ToString, data_row18.Item("bill68").ToString, data_row18.Item("bill69").ToString, data_row18.Item("bill70").ToString, data_row18.Item("bill71").ToString, data_row18.Item("bill72").ToString, data_row18.Item("bill73").ToString, data_row18.Item("bill74").ToString, data_row18.Item("bill75").ToString, data_row18.Item("bill76").ToString, data_row18.Item("bill77").ToString, data_row18.Item("bill78").ToString, data_row18.Item("bill79").ToString, data_row18.Item("bill80").ToString, data_row18.Item("bill81").ToString, data_row18.Item("bill82").ToString, data_row18.Item("bill83").ToString, data_row18.Item("bill84").ToString, data_row18.Item("bill85").ToString, data_row18.Item("bill86").ToString, data_row18.Item("bill87").ToString, data_row18.Item("bill88").ToString, data_row18.Item("bill89").ToString, data_row18.Item("bill90").ToString, data_row18.Item("bill91").ToString, data_row18.Item("bill92").ToString, data_row18.Item("bill93").ToString, data_row18.Item("bill94").ToString, data_row18.Item("bill95").ToString, data_row18.Item("bill96").ToString, data_row18.Item("bill97").ToString, data_row18.Item("bill98").ToString, data_row18.Item("bill99").ToString, data_row18.Item("bill100").ToString, data_row18.Item("bill101").ToString, data_row18.Item("bill102").ToString, data_row18.Item("bill103").ToString, data_row18.Item("bill104").ToString, data_row18.Item("bill105").ToString, data_row18.Item("bill106").ToString, data_row18.Item("bill107").ToString, data_row18.Item("bill108").ToString, data_row18.Item("bill109").ToString, data_row18.Item("bill110").ToString, data_row18.Item("bill111").ToString, data_row18.Item("bill112").ToString)
                Next
            End If
            ' The bar goes back to zero only when the whole loop finishes. An exception jumps past
            ' this line and leaves the bar at its last value. Rows already passed to the insert
            ' helper are not undone.
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' Each method shows its own caption code, so the message shows which copy failed. A
            ' failure here stops the remaining rows.
            MsgBox(ex.Message, vbExclamation + vbOKOnly + vbDefaultButton1, "DorroRio - A1562")
        End Try
    End Sub

    ''' <summary>
    ''' Copies "bill5" in the same way as invoic_sel. It passes 78 values to insert_record3: the
    ''' same 58 named columns followed by bill1 to bill20.
    ''' </summary>
    Public Sub invoic_first()
        Try
            If RadioButton18.Checked = True Then
                strSQL18 = "select * from bill5 order by bnumber"
            ElseIf RadioButton19.Checked = True Then
                ' The same inclusive bdate range as in invoic_sel, read from the same strtdate and
                ' enddate fields.
                strSQL18 = "select * from bill5 where bdate >= @strtdate and bdate <= @enddate order by bnumber"
            End If
            ' The same shared fields as invoic_sel are reused. data_adapter18 and data_set18 are
            ' replaced, so results from an earlier run of either method are dropped.
            data_adapter18 = New SqlDataAdapter(strSQL18, CSSD)
            data_adapter18.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, String.Empty))
            data_adapter18.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, String.Empty))
            data_set18 = New DataSet
            data_adapter18.Fill(data_set18)
            ' An empty "bill5" result gives -1, which skips both the delete and the loop.
            kk18 = data_set18.Tables(0).Rows.Count - 1
            If RadioButton23.Checked = True Then
                If kk18 >= 0 Then
                    ' The table name passed here is "bill5", so only that table is affected when
                    ' RadioButton23 is checked.
                    delet_record1("bill5")
                End If
            End If
            If kk18 >= 0 Then
                For i5 = 0 To kk18
                    data_row18 = data_set18.Tables(0).Rows(i5)
                    ' Progress is computed from the same two indexes as in invoic_sel, and the
                    ' same range limit of ProgressBar1 applies to ppr.
                    Call Module13.Sppr(i5, kk18)
                    ProgressBar1.Value = ppr
                    ' Each value goes through ToString, which turns DBNull into an empty string.
                    insert_record3("bill5", data_row18.Item("bnumber").ToString, data_row18.Item("acount").ToString, data_row18.Item("material").ToString, data_row18.Item("amo1").ToString, data_row18.Item("ppu1").ToString, data_row18.Item("sum1").ToString, data_row18.Item("amo2").ToString, data_row18.Item("ppu2").ToString, data_row18.Item("sum2").ToString, data_row18.Item("amo3").ToString, data_row18.Item("ppu3").ToString, data_row18.Item("sum3").ToString, data_row18.Item("amo4").ToString, data_row18.Item("ppu4").ToString, data_row18.Item("sum4").ToString, data_row18.Item("amo5").ToString, data_row18.Item("ppu5").ToString, data_row18.Item("sum5").ToString, data_row18.Item("amo6").ToString, data_row18.Item("ppu6").ToString, data_row18.Item("sum6").ToString, data_row18.Item("kind").ToString, data_row18.Item("a_out").ToString, data_row18.Item("a_in").ToString, data_row18.Item("ppu").ToString, data_row18.Item("s_house").ToString, data_row18.Item("discount").ToString, data_row18.Item("c_amount").ToString, data_row18.Item("bdate").ToString, data_row18.Item("payway").ToString, data_row18.Item("bkind").ToString, data_row18.Item("price").ToString, data_row18.Item("mmed").ToString, data_row18.Item("declaration").ToString, data_row18.Item("scubnum").ToString, data_row18.Item("fdiscount").ToString, data_row18.Item("diskind").ToString, data_row18.Item("msum").ToString, data_row18.Item("profit").ToString, data_row18.Item("transport").ToString, data_row18.Item("place").ToString, data_row18.Item("amo").ToString, data_row18.Item("unite").ToString, data_row18.Item("bname").ToString, data_row18.Item("brank").ToString, data_row18.Item("perprof").ToString, data_row18.Item("gprof").ToString, data_row18.Item("lpay").ToString, data_row18.Item("lsel").ToString, data_row18.Item("aco_bal").ToString, data_row18.Item("opp_aco").ToString, data_row18.Item("carde").ToString, data_row18.Item("agent").ToString, data_row18.Item("m_center").ToString, data_row18.Item("m_discount").ToString, data_row18.Item("m_tran").ToString, data_row18.Item("v_end").ToString, data_row18.Item("orderz").ToString, data_row18.Item("bill1").ToString, data_row18.Item("bill2").ToString, data_row18.Item("bill3").ToString, data_row18.Item("bill4").ToString, data_row18.Item("bill5").ToString, data_row18.Item("bill6").ToString, data_row18.Item("bill7").ToString, data_row18.Item("bill8").ToString, data_row18.Item("bill9").ToString, data_row18.Item("bill10").ToString, data_row18.Item("bill11").ToString, data_row18.Item("bill12").ToString, data_row18.Item("bill13").ToString, data_row18.Item("bill14").ToString, data_row18.Item("bill15").ToString, data_row18.Item("bill16").ToString, data_row18.Item("bill17").ToString, data_row18.Item("bill18").ToString, data_row18.Item("bill19").ToString, data_row18.Item("bill20").ToString)
                Next
            End If
            ' This reset is skipped when an exception leaves the Try early, as in invoic_sel.
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' The caption code differs from invoic_sel's, so a failure here can be told apart from
            ' one in that method.
            MsgBox(ex.Message, vbExclamation + vbOKOnly + vbDefaultButton1, "DorroRio - A1568")
        End Try
    End Sub

End Class
