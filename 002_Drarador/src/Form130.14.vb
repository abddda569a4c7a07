' Checks a stock item's quantity against its stock balance and lists the ones that fall short or
' break their limits, and also saves 50-value rows into a table named by the caller. mat_limit
' reads the item's limits, unit names and unit factors from treetable1, turns the requested
' quantity into base units and sums the item's in/out movements up to a date. It then adds a row
' to ListView2 (t5 = 2) or ListView3 (t5 = 1). Along the way it writes the form-level fields ul,
' ll, qq, amok and amok1. insert_record003 opens its own connection through the form-level oCmd
' and closes it in Finally.
Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    Sub mat_limit(ByVal t1 As String, ByVal t2 As String,
                  ByVal t3 As String, ByVal t4 As String, ByVal t5 As Integer)
        Dim ds As DataSet
        Dim drw As DataRow
        Dim s, u1, u2, u3, nme As String
        Dim r As Integer
        Dim sub1, sub2, qty1 As Decimal
        Dim a1, a2, x1, x2 As Decimal
        Dim y1, y2, a3, a4, a5 As Decimal
        Dim team As String
        Try

            ds = New DataSet
            ' The code t1 may match the main number or either alternate code column, and all three
            ' use the same parameter.
            s = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"
            Dim hr2 As New SqlClient.SqlDataAdapter(s, CSUD)
            hr2.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            ds = New DataSet
            hr2.Fill(ds)
            r = ds.Tables(0).Rows.Count - 1
            ' r is the row count minus one, so r = 0 means exactly one match; no match or several
            ' matches leave without adding anything.
            If r = 0 Then
                drw = ds.Tables(0).Rows(r)
                ' ul and ll are form-level fields, overwritten on every call with a single match,
                ' and the limit branch below reads them.
                ul = drw("ulimit")
                ll = drw("llimit")
                sub1 = drw("sub1")
                sub2 = drw("sub2")
                u1 = drw("unite1")
                u2 = drw("unite2")
                u3 = drw("unite3")
                nme = drw("mname")
            Else
                Exit Sub
            End If
            ' Only the limit check (t5 = 1) skips items with both limits zero; the shortage check
            ' (t5 = 2) still runs for them.
            If ul = 0 And ll = 0 And t5 = 1 Then Exit Sub

            ' This converts to base units by the factor of the unit named in t3: with unite2, sub1
            ' = 12 and t2 = "3", qty1 = 36. If t3 names none of the three units, qty1 stays 0.
            If t3 = u1 Then
                qty1 = CDbl(t2) * 1
            ElseIf t3 = u2 Then
                qty1 = CDbl(t2) * CDbl(sub1)
            ElseIf t3 = u3 Then
                qty1 = CDbl(t2) * CDbl(sub2)
            End If

            ' The movement table name from Get_t is joined into the SQL text, and only the cut-off
            ' date is a parameter.
            team = Get_t(t1, 1)
            s = "select * from " & team & " where bdate <= @t4"
            Dim hh As New SqlClient.SqlDataAdapter(s, CSUD)
            hh.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
            ds = New DataSet
            hh.Fill(ds)
            r = ds.Tables(0).Rows.Count - 1
            a1 = 0
            a2 = 0
            ' The balance is total in minus total out: a_in summing to 100 and a_out to 40 give x1
            ' = 60, and x2 = 60 - 36 = 24. With no rows, x1 is 0 and x2 is just -qty1.
            If r >= 0 Then
                For i = 0 To r
                    drw = ds.Tables(0).Rows(i)
                    a1 = a1 + drw("a_in")
                    a2 = a2 + drw("a_out")
                Next i
                x1 = a1 - a2
                x2 = x1 - qty1
            Else
                x1 = 0
                x2 = x1 - qty1
            End If
            ' Formatting with countn and parsing back rounds both values to that format's
            ' precision.
            x1 = CDbl(x1.ToString(countn))
            x2 = CDbl(x2.ToString(countn))
            If t5 = 2 Then
                ' A row is listed only when the balance after taking qty1 would be zero or
                ' negative.
                If x2 <= 0 Then
                    If t3 = u1 Then
                        y1 = x1 * 1
                        y2 = x2 * 1
                    ElseIf t3 = u2 Then
                        y1 = x1 * sub1
                        y2 = x2 * sub1
                    ElseIf t3 = u3 Then
                        y1 = x1 * sub2
                        y2 = x2 * sub2
                    End If
                    ' amok1 tells other form code that at least one shortage row was added.
                    amok1 = 1
                    item = ListView2.Items.Add(t1)
                    item.SubItems.Add(nme)
                    item.SubItems.Add(y1)   'Qty1
                    item.SubItems.Add(t2)   'Qty2
                    item.SubItems.Add(y2)   'Qty
                    item.SubItems.Add(t3)
                End If
            ElseIf t5 = 1 Then
                ' ul is tested first, so a value that meets both conditions gets qq measured from
                ' ul. qq is the signed gap, e.g. x2 = 24 and ul = 30 give qq = -6.
                If x2 <= ul Then
                    qq = x2 - ul
                    amok = 1
                ElseIf x2 >= ll Then
                    qq = x2 - ll
                    amok = 1
                End If
                ' amok is a form-level field and is not reset here, so a 1 left by an earlier call
                ' also lets this row through.
                If amok = 0 Then Exit Sub
                ul = CDbl(ul.ToString(countn))
                ll = CDbl(ll.ToString(countn))

                ' Balances, limits and the gap are scaled by the same unit factor as in the
                ' shortage branch, and all stay 0 if t3 matches no unit.
                If t3 = u1 Then
                    y1 = x1 * 1
                    y2 = x2 * 1
                    a3 = ul * 1
                    a4 = ll * 1
                    a5 = qq * 1
                ElseIf t3 = u2 Then
                    y1 = x1 * sub1
                    y2 = x2 * sub1
                    a3 = ul * sub1
                    a4 = ll * sub1
                    a5 = qq * sub1
                ElseIf t3 = u3 Then
                    y1 = x1 * sub2
                    y2 = x2 * sub2
                    a3 = ul * sub2
                    a4 = ll * sub2
                    a5 = qq * sub2
                End If
                ' Column order: code, name, balance, requested quantity, balance after, the two
                ' limits, gap, unit.
                item = ListView3.Items.Add(t1)
                item.SubItems.Add(nme)
                item.SubItems.Add(y1)   'Qty1
                item.SubItems.Add(t2)   'Qty2
                item.SubItems.Add(y2)   'Qty
                item.SubItems.Add(a3)
                item.SubItems.Add(a4)
                item.SubItems.Add(a5)
                item.SubItems.Add(t3)   'unite 
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "DorroRio - A1636")
        End Try
    End Sub


    Sub insert_record003(ByVal table_name As String,
                      ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                      ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String,
                      ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String,
                      ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String,
                      ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String,
                      ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String,
                      ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String,
                      ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String,
                      ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String,
                      ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)

        Dim s As String


        ' oCmd is a form-level field, replaced on every call, and cm shares its connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim cm As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Values go to the table's columns by position, and any Nothing is sent as an empty
            ' string.
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                    t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                    t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                    t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                    t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            ' With no column list, the target table must have exactly 50 columns, in the same
            ' order as t1 to t50.
            s = "insert into " & table_name & " values ( "
            For k As Integer = 0 To vals.Length - 1
                If k > 0 Then s &= ","
                s &= "@p" & (k + 1)
                cm.Parameters.AddWithValue("@p" & (k + 1), If(vals(k), ""))
            Next
            s &= ")"
            cm.CommandText = s
            cm.ExecuteNonQuery()



        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "DorroRio - A3179")
        Finally
            ' The connection is closed whether the insert succeeds or its error is shown.
            oCmd.Connection.Close()
        End Try

    End Sub
End Class
