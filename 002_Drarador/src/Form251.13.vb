' Reads one item's stored balances and limits, then lists the item when a requested quantity
' leaves the named store short or takes the item past its limits, and separately inserts 50-value
' rows into a table. Mat_limit first finds the single matching treetable1 row. It then picks the
' balance column that matches the store's position in stores1 and converts the quantity into the
' base unit before subtracting it. Depending on the mode argument, it adds a row to ListView2
' (store shortfall) or to ListView3 (limit breach, with a bshow3 value). The fields ul, ll, qq,
' item and the scratch query fields are shared between calls, so each call overwrites what the
' previous one left. Insert_record003 opens its own connection for each insert and closes it
' again.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds only the connection used by Insert_record003; the statement actually executed is a
    ''' second command that shares this connection.
    ''' </summary>
    Dim oCmd As SqlCommand
    ''' <summary>
    ''' Scratch query text, adapter, row and last row index, reused by both queries in Mat_limit, so
    ''' their values after a call belong to whichever query ran last.
    ''' </summary>
    Dim strSQL39 As String
    Dim data_adapter39 As SqlDataAdapter
    Dim data_row39 As DataRow
    Dim kk39 As Integer
    ''' <summary>
    ''' Keep the item's limits after Mat_limit returns; in the limit check ul acts as the floor and
    ''' ll as the ceiling, and zero in either means no bound on that side.
    ''' </summary>
    Dim ul As Decimal
    Dim ll As Decimal
    ''' <summary>
    ''' Distance past the crossed limit; it is reassigned only when a bound is crossed, otherwise it
    ''' keeps the value from an earlier call.
    ''' </summary>
    Dim qq As Decimal
    Dim item As ListViewItem
    ''' <summary>
    ''' Set to 2 when a row goes to ListView2 and to 3 when a row goes to ListView3; it is left
    ''' unchanged when nothing is listed.
    ''' </summary>
    Public lstv103 As Integer

    ''' <summary>
    ''' t1 is the item key, t2 the quantity in unit t3, t5 the mode (2 checks the store balance, 1
    ''' checks the limits) and t6 the store name; any other t5 value reads the data but lists
    ''' nothing.
    ''' </summary>
    Sub Mat_limit(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As Integer, ByVal t6 As String)
        Try
            Dim dap_trm, dsp_trm As SqlDataAdapter, drw_trm As DataRow
            Dim dsp_tr As New DataSet
            ' One key is matched against three columns, so the same t1 can find an item through
            ' any of them.
            dap_trm = New SqlDataAdapter("select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1", CSUD)
            dap_trm.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            dsp_tr = New DataSet
            dap_trm.Fill(dsp_tr)
            Dim h1 As String
            Dim h2 As String
            Dim h3 As String
            Dim h4 As String
            Dim h5 As Decimal
            Dim h6 As Decimal
            Dim h7 As Decimal
            Dim h8 As String
            Dim h9 As String
            Dim ss00 As Decimal
            Dim ss0 As Decimal
            ' nb is the row count minus one, so exactly one match gives 0; no match (-1) or
            ' several matches end the call without listing anything.
            Dim nb As Integer = dsp_tr.Tables(0).Rows.Count - 1
            If nb = "0" Then
                drw_trm = dsp_tr.Tables(0).Rows(nb)
                ' Items with mchek "4" are skipped before anything else is read; "5" is tested
                ' later, after the store lookup.
                If drw_trm("mchek") = "4" Then
                    Exit Sub
                End If
                ul = drw_trm("ulimit")
                ll = drw_trm("llimit")
                h5 = drw_trm("sub1")
                h6 = drw_trm("sub2")
                h1 = drw_trm("unite1")
                h2 = drw_trm("unite2")
                h3 = drw_trm("unite3")
                h4 = drw_trm("mname")
                h8 = drw_trm("mchek")
                ' The trem34 value is what the limits are compared against once the requested
                ' quantity has been subtracted (ddc below).
                ss0 = Val(drw_trm("trem34"))
                ' In limit mode, an item with neither limit set has nothing to check.
                If ul = "0" And ll = "0" And t5 = "1" Then
                    Exit Sub
                End If
                ' The 35 per-store balances come from columns trem41 to trem55 for the first 15
                ' store positions and trem71 to trem90 for the next 20.
                Dim ss1 As Decimal = Val(drw_trm("trem41"))
                Dim ss2 As Decimal = Val(drw_trm("trem42"))
                Dim ss3 As Decimal = Val(drw_trm("trem43"))
                Dim ss4 As Decimal = Val(drw_trm("trem44"))
                Dim ss5 As Decimal = Val(drw_trm("trem45"))
                Dim ss6 As Decimal = Val(drw_trm("trem46"))
                Dim ss7 As Decimal = Val(drw_trm("trem47"))
                Dim ss8 As Decimal = Val(drw_trm("trem48"))
                Dim ss9 As Decimal = Val(drw_trm("trem49"))
                Dim ss10 As Decimal = Val(drw_trm("trem50"))
                Dim ss11 As Decimal = Val(drw_trm("trem51"))
                Dim ss12 As Decimal = Val(drw_trm("trem52"))
                Dim ss13 As Decimal = Val(drw_trm("trem53"))
                Dim ss14 As Decimal = Val(drw_trm("trem54"))
                Dim ss15 As Decimal = Val(drw_trm("trem55"))
                Dim ss16 As Decimal = Val(drw_trm("trem71"))
                Dim ss17 As Decimal = Val(drw_trm("trem72"))
                Dim ss18 As Decimal = Val(drw_trm("trem73"))
                Dim ss19 As Decimal = Val(drw_trm("trem74"))
                Dim ss20 As Decimal = Val(drw_trm("trem75"))
                Dim ss21 As Decimal = Val(drw_trm("trem76"))
                Dim ss22 As Decimal = Val(drw_trm("trem77"))
                Dim ss23 As Decimal = Val(drw_trm("trem78"))
                Dim ss24 As Decimal = Val(drw_trm("trem79"))
                Dim ss25 As Decimal = Val(drw_trm("trem80"))
                Dim ss26 As Decimal = Val(drw_trm("trem81"))
                Dim ss27 As Decimal = Val(drw_trm("trem82"))
                Dim ss28 As Decimal = Val(drw_trm("trem83"))
                Dim ss29 As Decimal = Val(drw_trm("trem84"))
                Dim ss30 As Decimal = Val(drw_trm("trem85"))
                Dim ss31 As Decimal = Val(drw_trm("trem86"))
                Dim ss32 As Decimal = Val(drw_trm("trem87"))
                Dim ss33 As Decimal = Val(drw_trm("trem88"))
                Dim ss34 As Decimal = Val(drw_trm("trem89"))
                Dim ss35 As Decimal = Val(drw_trm("trem90"))
                ' Stores are ordered by snumber, and the position of the store named t6 in that
                ' order picks the column: position 0 takes trem41, 15 takes trem71 and 34 takes
                ' trem90.
                strSQL39 = "select * from stores1 order by snumber asc"
                data_adapter39 = New SqlDataAdapter(strSQL39, CSUD)
                data_set39 = New DataSet
                data_adapter39.Fill(data_set39)
                kk39 = data_set39.Tables(0).Rows.Count - 1
                If kk39 >= 0 Then
                    For kl As Integer = "0" To kk39
                        data_row39 = data_set39.Tables(0).Rows(kl)
                        ' The comparison is exact string equality, and the first match ends the
                        ' loop; a name with no match, or a match at position 35 or later, leaves
                        ' ss00 at 0.
                        If CStr(data_row39("sname")) = t6 Then
                            If kl = "0" Then
                                ss00 = ss1
                                Exit For
                            ElseIf kl = "1" Then
                                ss00 = ss2
                                Exit For
                            ElseIf kl = 2 Then
                                ss00 = ss3
                                Exit For
                            ElseIf kl = 3 Then
                                ss00 = ss4
                                Exit For
                            ElseIf kl = 4 Then
                                ss00 = ss5
                                Exit For
                            ElseIf kl = 5 Then
                                ss00 = ss6
                                Exit For
                            ElseIf kl = 6 Then
                                ss00 = ss7
                                Exit For
                            ElseIf kl = 7 Then
                                ss00 = ss8
                                Exit For
                            ElseIf kl = 8 Then
                                ss00 = ss9
                                Exit For
                            ElseIf kl = 9 Then
                                ss00 = ss10
                                Exit For
                            ElseIf kl = 10 Then
                                ss00 = ss11
                                Exit For
                            ElseIf kl = 11 Then
                                ss00 = ss12
                                Exit For
                            ElseIf kl = 12 Then
                                ss00 = ss13
                                Exit For
                            ElseIf kl = 13 Then
                                ss00 = ss14
                                Exit For
                            ElseIf kl = 14 Then
                                ss00 = ss15
                                Exit For
                            ElseIf kl = 15 Then
                                ss00 = ss16
                                Exit For
                            ElseIf kl = 16 Then
                                ss00 = ss17
                                Exit For
                            ElseIf kl = 17 Then
                                ss00 = ss18
                                Exit For
                            ElseIf kl = 18 Then
                                ss00 = ss19
                                Exit For
                            ElseIf kl = 19 Then
                                ss00 = ss20
                                Exit For
                            ElseIf kl = 20 Then
                                ss00 = ss21
                                Exit For
                            ElseIf kl = 21 Then
                                ss00 = ss22
                                Exit For
                            ElseIf kl = 22 Then
                                ss00 = ss23
                                Exit For
                            ElseIf kl = 23 Then
                                ss00 = ss24
                                Exit For
                            ElseIf kl = 24 Then
                                ss00 = ss25
                                Exit For
                            ElseIf kl = 25 Then
                                ss00 = ss26
                                Exit For
                            ElseIf kl = 26 Then
                                ss00 = ss27
                                Exit For
                            ElseIf kl = 27 Then
                                ss00 = ss28
                                Exit For
                            ElseIf kl = 28 Then
                                ss00 = ss29
                                Exit For
                            ElseIf kl = 29 Then
                                ss00 = ss30
                                Exit For
                            ElseIf kl = 30 Then
                                ss00 = ss31
                                Exit For
                            ElseIf kl = 31 Then
                                ss00 = ss32
                                Exit For
                            ElseIf kl = 32 Then
                                ss00 = ss33
                                Exit For
                            ElseIf kl = 33 Then
                                ss00 = ss34
                                Exit For
                            ElseIf kl = 34 Then
                                ss00 = ss35
                                Exit For
                            End If
                            Exit For
                        End If
                    Next
                    ' Formats with countn and parses the text back, so ss00 keeps only what that
                    ' format displays.
                    ss00 = CDbl(ss00.ToString(countn))
                Else
                    ' With no stores at all, the store balance counts as 0.
                    ss00 = "0"
                    ss00 = CDbl(ss00.ToString(countn))
                End If
                ' Items with mchek "5" stop here, after the store balance has been found.
                If h8 = 5 Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            Dim tt As Decimal
            Dim uu As Decimal
            Dim ss As Decimal
            ' Converts the quantity into the base unit: unite1 is the base, unite2 multiplies by
            ' sub1 and unite3 by sub2. For example, 3 in unite2 with sub1 12 gives uu 36. A unit
            ' matching none of the three leaves uu at 0.
            If t3 = h1 Then
                uu = t2 * 1
            ElseIf t3 = h2 Then
                uu = t2 * h5
            ElseIf t3 = h3 Then
                uu = t2 * h6
            End If
            ' A zero or negative factor is replaced by 1 after uu is set, so the divisions back
            ' into the chosen unit below cannot fail.
            If h5 <= 0 Then
                h5 = "1"
            End If
            If h6 <= 0 Then
                h6 = "1"
            End If
            ' Store balance after the quantity; for example, ss00 40 and uu 36 give ss 4. ddc
            ' applies the same quantity to the trem34 value.
            ss = ss00 - uu
            ss = CDbl(ss.ToString(countn))
            Dim ddc As Decimal = ss0 - uu
            Dim sq0 As Decimal
            Dim ee1 As Decimal
            Dim es As Decimal
            Dim eps3 As Decimal
            ' Mode 2 lists the item only when the store balance would reach zero or go below it;
            ' otherwise the call ends with nothing added.
            If t5 = 2 Then
                Dim alt As Decimal
                If ss <= 0 Then
                    ' Every shown value is divided back into t3's unit, the inverse of the uu
                    ' conversion; ee1 ends as ddc and es as ss in that unit. A t3 matching no unit
                    ' leaves them at 0.
                    If t3 = h1 Then
                        ee1 = sq0 * 1
                        es = ss * 1
                        eps3 = ss0 * 1
                        tt = ss00 * 1
                        es = ss * 1
                        ee1 = ddc * 1
                    ElseIf t3 = h2 Then
                        ' With sub1 = 12, ss = -6 shows as -0.5.
                        ee1 = sq0 / h5
                        es = ss / h5
                        eps3 = ss0 / h5
                        tt = ss00 / h5
                        es = ss / h5
                        ee1 = ddc / h5
                    ElseIf t3 = h3 Then
                        ee1 = sq0 / h6
                        es = ss / h6
                        eps3 = ss0 / h6
                        tt = ss00 / h6
                        es = ss / h6
                        ee1 = ddc / h6
                    End If
                    ' amok1 marks that a shortfall row was listed; this method only sets it and
                    ' never clears it.
                    amok1 = "1"
                    lstv103 = 2
                    ' Columns: blank first cell, item key, item name, trem34 value, store balance,
                    ' quantity as entered, remaining balance, ddc, unit and store, each numeric
                    ' value in t3's unit.
                    item = ListView2.Items.Add("")
                    item.SubItems.Add(t1)
                    item.SubItems.Add(h4)
                    item.SubItems.Add(eps3).ForeColor = Color.Blue
                    item.SubItems.Add(tt).ForeColor = Color.Red
                    item.SubItems.Add(t2).ForeColor = Color.DarkGreen
                    item.SubItems.Add(es).ForeColor = Color.Red
                    item.SubItems.Add(ee1).ForeColor = Color.Blue
                    item.SubItems.Add(t3)
                    item.SubItems.Add(t6)
                    item.UseItemStyleForSubItems = False
                End If
            ElseIf t5 = "1" Then
                ' The last bshow3 row for this item and store supplies sk0 from bshow6; with no
                ' row, sk0 is 0.
                strSQL39 = "select * from bshow3 where bshow1 = @t1 and bshow4 = @t6 order by bshow1 "
                data_adapter39 = New SqlDataAdapter(strSQL39, CSUD)
                data_adapter39.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_adapter39.SelectCommand.Parameters.AddWithValue("@t6", If(t6, ""))
                data_set39 = New DataSet
                data_adapter39.Fill(data_set39)
                kk39 = data_set39.Tables(0).Rows.Count - 1
                Dim sk0 As Decimal
                If kk39 >= 0 Then
                    data_row39 = data_set39.Tables(0).Rows(kk39)
                    sk0 = Val(data_row39("bshow6"))
                Else
                    sk0 = "0"
                End If
                Dim ss7 As Decimal
                ' ss7 is how far the store balance falls below sk0; for example, sk0 10 and ss 4
                ' give 6. When ss is at or above sk0, ss7 stays 0.
                If ss < sk0 Then
                    ss7 = sk0 - ss
                End If
                ' The limits are rounded through the countn format before the comparison, matching
                ' the rounding already applied to the balances.
                ul = CDbl(ul.ToString(countn))
                ll = CDbl(ll.ToString(countn))
                Dim tt0 As Decimal
                tt0 = tt0
                ' A ddc at or under a nonzero ul gives a negative qq; for example, ul 10 and ddc 8
                ' give qq -2. Otherwise, a ddc at or over a nonzero ll gives a positive excess.
                ' The ul test wins when both hold, and amok marks the breach.
                If ddc <= ul And ul <> 0 Then
                    qq = ddc - ul
                    amok = "1"
                ElseIf ddc >= ll And ll <> 0 Then
                    qq = ddc - ll
                    amok = "1"
                End If
                ' Only a line outside its own limits is listed. amok may already be "1" from an
                ' earlier line.
                If (ddc > ul Or ul = 0) And (ddc < ll Or ll = 0) Then
                    Exit Sub
                End If
                Dim eps1 As Decimal
                Dim eps2 As Decimal
                Dim t8 As Decimal
                Dim t9 As Decimal
                ' Converts the limits, the distances and the balances into t3's unit, the same way
                ' as in mode 2.
                If t3 = h1 Then
                    es = ss * 1
                    eps1 = ul * 1
                    eps2 = ll * 1
                    tt0 = qq * 1
                    ee1 = ddc * 1
                    eps3 = ss0 * 1
                    t8 = ss7 * 1
                    t9 = sk0 * 1
                    es = ss * 1
                    tt = ss00 * 1
                ElseIf t3 = h2 Then
                    es = ss / h5
                    eps1 = ul / h5
                    eps2 = ll / h5
                    tt0 = qq / h5
                    ee1 = ddc / h5
                    eps3 = ss0 / h5
                    t8 = ss7 / h5
                    t9 = sk0 / h5
                    es = ss / h5
                    tt = ss00 / h5
                ElseIf t3 = h3 Then
                    es = ss / h6
                    eps1 = ul / h6
                    eps2 = ll / h6
                    tt0 = qq / h6
                    ee1 = ddc / h6
                    eps3 = ss0 / h6
                    t8 = ss7 / h6
                    t9 = sk0 / h6
                    es = ss / h6
                    tt = ss00 / h6
                End If
                lstv103 = 3
                ' A ListView3 row shows the quantity t2 twice. t8 and tt0 are shown through
                ' Math.Abs as plain magnitudes, so a qq of -2 appears as 2.
                item = ListView3.Items.Add("")
                item.SubItems.Add(t1)
                item.SubItems.Add(h4)
                item.SubItems.Add(t2).ForeColor = Color.Navy
                item.SubItems.Add(t3)
                item.SubItems.Add(tt).ForeColor = Color.DarkGreen
                item.SubItems.Add(es).ForeColor = Color.Red
                item.SubItems.Add(t9).ForeColor = Color.DarkGreen
                item.SubItems.Add(Math.Abs(t8)).ForeColor = Color.Red
                item.SubItems.Add(eps3).ForeColor = Color.Navy
                item.SubItems.Add(t2).ForeColor = Color.DarkGreen
                item.SubItems.Add(ee1).ForeColor = Color.Blue
                item.SubItems.Add(eps1).ForeColor = Color.DarkGreen
                item.SubItems.Add(Math.Abs(tt0)).ForeColor = Color.Red
                item.SubItems.Add(t6)
                item.SubItems.Add(eps2).ForeColor = Color.Blue
                ' Per-subitem colors only take effect with item styling turned off.
                item.UseItemStyleForSubItems = False
            End If
        Catch ex As Exception
            ' Any error from the queries or the conversions, such as a non-numeric column value,
            ' ends the call with a message box; nothing is passed back to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Contoso Stock - A1636")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of 50 values into table_name by column position, storing null arguments as
    ''' empty strings. table_name goes into the SQL text as given, so it must name a table whose
    ''' columns accept these 50 values in this order.
    ''' </summary>
    Public Sub Insert_record003(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The executed command uses the same connection that oCmd opens and closes, so it runs
        ' while that connection is open.
        Dim oCmd01 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim sql As String = "insert into " & table_name & " values ( "
            ' Builds numbered placeholders and their parameters in step; with three values the
            ' text would be "insert into T values ( @p0,@p1,@p2)", and here it always runs from
            ' @p0 to @p49.
            For i As Integer = 0 To vals.Length - 1
                If i > 0 Then sql &= ","
                sql &= "@p" & i
                oCmd01.Parameters.AddWithValue("@p" & i, If(vals(i), ""))
            Next
            oCmd01.CommandText = sql & ")"
            oCmd01.ExecuteNonQuery()
        Catch ex As Exception
            ' Failures are reported only by the message box and not rethrown, so the caller cannot
            ' tell that the row was not written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Contoso Stock - A3226")
        Finally
            ' The connection is closed whether the insert succeeded or not, including when Open
            ' itself failed.
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
