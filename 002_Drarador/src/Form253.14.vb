' Checks a requested quantity of one material against its store stock and its limits, and adds a
' colored row to one of two list views when the request empties the store or crosses a limit.
' Mat_limit reads the material's single row from treetable1 and finds the store's position in
' stores1 to pick that store's quantity column. It then converts the request to base units and
' branches on t5. Mode 2 lists requests that bring the store to zero or below in ListView2. Mode 1
' compares the new total with ulimit, llimit and a bshow3 quantity, and lists hits in ListView3.
' The flags amok1, amok and lstv103 are left for the caller, the query fields are reused across
' calls, and Insert_record003 writes fifty text values as one row of a named table.
Imports System.Data.SqlClient

Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ListView2 receives mode 2 rows of nine subitems after an empty item text, and ListView3
    ''' receives mode 1 rows; the column order follows the Add calls in Mat_limit.
    ''' </summary>
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ListView3 As System.Windows.Forms.ListView

    ''' <summary>
    ''' Only carries the connection that Insert_record003 opens and closes; the insert itself runs
    ''' through a local command on that same connection.
    ''' </summary>
    Dim oCmd As SqlCommand
    ''' <summary>
    ''' Shared by both queries in Mat_limit: the stores1 lookup fills these first, and mode 1
    ''' overwrites them for bshow3, so the store index has to be resolved before that query. kk39 is
    ''' always the last row index, or -1 for an empty result.
    ''' </summary>
    Dim strSQL39 As String
    Dim data_adapter39 As SqlDataAdapter
    Dim data_row39 As DataRow
    Dim kk39 As Integer
    ''' <summary>
    ''' ul and ll hold the current material's ulimit and llimit and are overwritten on every call
    ''' that gets past the single-row check.
    ''' </summary>
    Dim ul As Decimal
    Dim ll As Decimal
    ''' <summary>
    ''' Signed distance of the new total from whichever limit was hit in mode 1.
    ''' </summary>
    Dim qq As Decimal
    Dim item As ListViewItem
    ''' <summary>
    ''' Set to 2 or 3 to record which list view got the latest row; it keeps its old value when a
    ''' call adds no row.
    ''' </summary>
    Public lstv103 As Integer

    ''' <summary>
    ''' t1 is the material key, t2 the requested quantity, t3 the unit it is given in, t5 the mode
    ''' (2 or 1) and t6 the store name matched against stores1.sname.
    ''' </summary>
    Public Sub Mat_limit(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As Integer, ByVal t6 As String)
        Try
            Dim data_set6 As DataSet
            Dim data_row6 As DataRow
            data_set6 = New DataSet

            Dim strq As String
            ' The key may match mnumber, trem10 or trem11, so any of the three codes finds the
            ' material.
            strq = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"

            Dim data_adaptero = New SqlDataAdapter(strq, CSUD)
            data_adaptero.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set6 = New DataSet
            data_adaptero.Fill(data_set6)


            Dim u1, u2, u3, v1, v2, v3 As String
            Dim sub11, sub22 As Decimal
            Dim somca, kh, ma, mu, t7, total1, mnow1, t7st, t8st, mll, tml As Decimal
            Dim idtop1 As Decimal
            Dim lowl, upl, showq, showq1, shortq, shortq1 As Decimal
            Dim p1, p2, p3, p4, p5, p6, p7, p8, p9, p10, p11, p12, p13, p14, p15, p16, p17, p18, p19, p20 As Decimal
            Dim p21, p22, p23, p24, p25, p26, p27, p28, p29, p30, p31, p32, p33, p34, p35, p36 As Decimal
            Dim no As Integer

            ' no is the last row index, and work goes on only when it is 0, that is, when exactly
            ' one row matched; no match (-1) and a key shared by several rows both end the call
            ' silently.
            no = CInt(data_set6.Tables(0).Rows.Count - 1)
            If no = "0" Then
                data_row6 = data_set6.Tables(0).Rows(no)


                ' A mchek of 4 ends the call before any limit or stock is read.
                If data_row6("mchek") = "4" Then
                    Exit Sub
                End If

                ul = data_row6("ulimit")

                ll = data_row6("llimit")

                ' sub1 and sub2 are the multipliers from the second and third unit to the first,
                ' as the conversion of somca below shows.
                sub11 = data_row6("sub1")

                sub22 = data_row6("sub2")

                u1 = data_row6("unite1")
                u2 = data_row6("unite2")

                u3 = data_row6("unite3")

                v1 = data_row6("mname")
                v3 = data_row6("mchek")
                ' Base figure from which t7, the value tested against the limits, is computed.
                t7st = Val(data_row6("trem34"))

                ' In mode 1 a material with neither limit set has nothing to test.
                If ul = "0" And ll = "0" And t5 = "1" Then
                    Exit Sub
                End If

                ' Store quantities sit in two runs of columns: trem41–trem55 serve stores at
                ' positions 0–14, and trem71–trem90 serve positions 15–34.
                p1 = Val(data_row6("trem41"))
                p2 = Val(data_row6("trem42"))
                p3 = Val(data_row6("trem43"))
                p4 = Val(data_row6("trem44"))
                p5 = Val(data_row6("trem45"))
                p6 = Val(data_row6("trem46"))
                p7 = Val(data_row6("trem47"))
                p8 = Val(data_row6("trem48"))
                p9 = Val(data_row6("trem49"))
                p10 = Val(data_row6("trem50"))
                p11 = Val(data_row6("trem51"))
                p12 = Val(data_row6("trem52"))
                p13 = Val(data_row6("trem53"))
                p14 = Val(data_row6("trem54"))
                p15 = Val(data_row6("trem55"))

                p17 = Val(data_row6("trem71"))
                p18 = Val(data_row6("trem72"))
                p19 = Val(data_row6("trem73"))
                p20 = Val(data_row6("trem74"))
                p21 = Val(data_row6("trem75"))
                p22 = Val(data_row6("trem76"))
                p23 = Val(data_row6("trem77"))
                p24 = Val(data_row6("trem78"))
                p25 = Val(data_row6("trem79"))
                p26 = Val(data_row6("trem80"))
                p27 = Val(data_row6("trem81"))
                p28 = Val(data_row6("trem82"))
                p29 = Val(data_row6("trem83"))
                p30 = Val(data_row6("trem84"))
                p31 = Val(data_row6("trem85"))
                p32 = Val(data_row6("trem86"))
                p33 = Val(data_row6("trem87"))
                p34 = Val(data_row6("trem88"))
                p35 = Val(data_row6("trem89"))
                p36 = Val(data_row6("trem90"))



                ' Ordering by snumber makes a store's row index equal to its column position in
                ' the runs above.
                strSQL39 = "select * from stores1 order by snumber asc"
                data_adapter39 = New SqlDataAdapter(strSQL39, CSUD)
                data_set39 = New DataSet
                data_adapter39.Fill(data_set39)
                kk39 = (data_set39.Tables(0).Rows.Count - 1)
                If kk39 >= 0 Then

                    Dim j As Integer
                    ' The loop stops at the first store named t6; if no name matches, or the match
                    ' is past index 34, mnow1 keeps its starting 0.
                    For j = "0" To kk39
                        data_row39 = data_set39.Tables(0).Rows(j)
                        If data_row39("sname") = t6 Then
                            If j = "0" Then
                                mnow1 = p1
                            ElseIf j = "1" Then
                                mnow1 = p2
                            ElseIf j = 2 Then
                                mnow1 = p3
                            ElseIf j = 3 Then
                                mnow1 = p4
                            ElseIf j = 4 Then
                                mnow1 = p5
                            ElseIf j = 5 Then
                                mnow1 = p6
                            ElseIf j = 6 Then
                                mnow1 = p7
                            ElseIf j = 7 Then
                                mnow1 = p8
                            ElseIf j = 8 Then
                                mnow1 = p9
                            ElseIf j = 9 Then
                                mnow1 = p10
                            ElseIf j = 10 Then
                                mnow1 = p11
                            ElseIf j = 11 Then
                                mnow1 = p12
                            ElseIf j = 12 Then
                                mnow1 = p13
                            ElseIf j = 13 Then
                                mnow1 = p14
                            ElseIf j = 14 Then
                                mnow1 = p15
                            ElseIf j = 15 Then
                                mnow1 = p17
                            ElseIf j = 16 Then
                                mnow1 = p18
                            ElseIf j = 17 Then
                                mnow1 = p19
                            ElseIf j = 18 Then
                                mnow1 = p20
                            ElseIf j = 19 Then
                                mnow1 = p21
                            ElseIf j = 20 Then
                                mnow1 = p22
                            ElseIf j = 21 Then
                                mnow1 = p23
                            ElseIf j = 22 Then
                                mnow1 = p24
                            ElseIf j = 23 Then
                                mnow1 = p25
                            ElseIf j = 24 Then
                                mnow1 = p26
                            ElseIf j = 25 Then
                                mnow1 = p27
                            ElseIf j = 26 Then
                                mnow1 = p28
                            ElseIf j = 27 Then
                                mnow1 = p29
                            ElseIf j = 28 Then
                                mnow1 = p30
                            ElseIf j = 29 Then
                                mnow1 = p31
                            ElseIf j = 30 Then
                                mnow1 = p32
                            ElseIf j = 31 Then
                                mnow1 = p33
                            ElseIf j = 32 Then
                                mnow1 = p34
                            ElseIf j = 33 Then
                                mnow1 = p35
                            ElseIf j = 34 Then
                                mnow1 = p36
                            End If
                            Exit For
                        End If
                    Next
                    ' Formatting with countn and parsing back makes later arithmetic use the
                    ' figure as countn formats it.
                    mnow1 = CDbl(mnow1.ToString(countn))
                Else
                    ' With no stores at all the store quantity is 0.
                    mnow1 = "0"
                    mnow1 = CDbl(mnow1.ToString(countn))
                End If

                ' A mchek of 5 skips every check, so the material sets no flag and adds no row.
                If v3 <> 5 Then

                    ' somca is the request in base units; for example, t2 = 3 in unite2 with sub1
                    ' = 12 gives 36. A unit that matches none of the three leaves somca at 0.
                    If t3 = u1 Then
                        somca = t2 * 1

                    ElseIf t3 = u2 Then
                        somca = t2 * sub11

                    ElseIf t3 = u3 Then
                        somca = t2 * sub22
                    End If

                    ' The factors are forced to at least 1 only after the multiplication, so the
                    ' divisions below never use a zero or negative divisor.
                    If sub11 <= 0 Then sub11 = "1"
                    If sub22 <= 0 Then sub22 = "1"

                    ' total1 is the store's quantity after the request, and t7 is the trem34
                    ' figure after it; both are in base units.
                    total1 = mnow1 - somca
                    total1 = CDbl(total1.ToString(countn))
                    t7 = t7st - somca

                    If t5 = 2 Then

                        ' Only a request that takes the store to zero or below is listed; for
                        ' example, mnow1 = 30 and somca = 36 give total1 = -6.
                        If total1 <= 0 Then

                            ' Each figure is turned back into the requested unit by dividing by
                            ' that unit's factor, so with sub1 = 12 a total1 of -6 shows as -0.5.
                            If t3 = u1 Then
                                mll = lowl * 1
                                mu = total1 * 1
                                t8st = t7st * 1
                                idtop1 = mnow1 * 1
                                mu = total1 * 1
                                tml = t7 * 1

                            ElseIf t3 = u2 Then
                                mll = lowl / sub11
                                mu = total1 / sub11
                                t8st = t7st / sub11
                                idtop1 = mnow1 / sub11
                                mu = total1 / sub11
                                tml = t7 / sub11

                            ElseIf t3 = u3 Then
                                mll = lowl / sub22
                                mu = total1 / sub22
                                t8st = t7st / sub22
                                idtop1 = mnow1 / sub22
                                mu = total1 / sub22
                                tml = t7 / sub22
                            End If

                            ' Form-level flag that tells the caller at least one mode 2 row was
                            ' listed.
                            amok1 = "1"

                            lstv103 = 2
                            item = ListView2.Items.Add("")
                            item.SubItems.Add(t1)
                            item.SubItems.Add(v1)
                            ' These colors show only because UseItemStyleForSubItems is set to
                            ' False once the row is built.
                            item.SubItems.Add(t8st).ForeColor = Color.Blue
                            item.SubItems.Add(idtop1).ForeColor = Color.Red
                            item.SubItems.Add(t2).ForeColor = Color.DarkGreen
                            item.SubItems.Add(mu).ForeColor = Color.Red
                            item.SubItems.Add(tml).ForeColor = Color.Blue
                            item.SubItems.Add(t3)
                            item.SubItems.Add(t6)

                            item.UseItemStyleForSubItems = False
                        End If

                    ElseIf t5 = "1" Then
                        ' When several bshow3 rows match, the last one in result order is used;
                        ' when none match, showq is 0.
                        strSQL39 = "select * from bshow3 where bshow1 = @t1 and bshow4 = @t6 order by bshow1 "
                        data_adapter39 = New SqlDataAdapter(strSQL39, CSUD)
                        data_adapter39.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_adapter39.SelectCommand.Parameters.AddWithValue("@t6", If(t6, ""))
                        data_set39 = New DataSet
                        data_adapter39.Fill(data_set39)
                        kk39 = (data_set39.Tables(0).Rows.Count - 1)
                        If kk39 >= 0 Then
                            data_row39 = data_set39.Tables(0).Rows(kk39)
                            showq = Val(data_row39("bshow6"))
                        Else
                            showq = "0"
                        End If

                        ' shortq is how far the new store quantity falls below showq; for example,
                        ' showq = 50 and total1 = 20 give 30. Otherwise it stays 0.
                        If total1 < showq Then
                            shortq = showq - total1
                        End If

                        ' The limits are rounded the same way as mnow1 before they are compared.
                        ul = CDbl(ul.ToString(countn))
                        ll = CDbl(ll.ToString(countn))

                        ma = ma

                        ' The first test wins. A t7 at or below a nonzero ul sets qq = t7 - ul;
                        ' otherwise a t7 at or above a nonzero ll sets qq = t7 - ll. With ul = 10
                        ' and t7 = 8, qq is -2 and is later shown as 2. Both branches set the form
                        ' flag amok.
                        If t7 <= ul And ul <> 0 Then
                            qq = t7 - ul

                            amok = "1"
                        ElseIf t7 >= ll And ll <> 0 Then
                            qq = t7 - ll

                            amok = "1"
                        End If

                        ' Only a line outside its own limits is listed. amok, a form field, may
                        ' already be "1" from an earlier line.
                        If (t7 > ul Or ul = 0) And (t7 < ll Or ll = 0) Then
                            ' This exit is the exact complement of the two tests above, so every
                            ' row that goes on to be listed has just set qq.
                            Exit Sub
                        End If

                        ' Same conversion back to the requested unit as in mode 2; a t3 that
                        ' matches no unit leaves these values at 0, apart from the form field ma,
                        ' which carries over.
                        If t3 = u1 Then
                            mu = total1 * 1
                            upl = ul * 1
                            kh = ll * 1
                            ma = qq * 1
                            tml = t7 * 1
                            t8st = t7st * 1
                            shortq1 = shortq * 1
                            showq1 = showq * 1

                            mu = total1 * 1
                            idtop1 = mnow1 * 1
                        ElseIf t3 = u2 Then
                            mu = total1 / sub11
                            upl = ul / sub11
                            kh = ll / sub11
                            ma = qq / sub11
                            tml = t7 / sub11
                            t8st = t7st / sub11
                            shortq1 = shortq / sub11
                            showq1 = showq / sub11

                            mu = total1 / sub11
                            idtop1 = mnow1 / sub11
                        ElseIf t3 = u3 Then
                            mu = total1 / sub22
                            upl = ul / sub22
                            kh = ll / sub22
                            ma = qq / sub22
                            tml = t7 / sub22
                            t8st = t7st / sub22
                            shortq1 = shortq / sub22
                            showq1 = showq / sub22

                            mu = total1 / sub22
                            idtop1 = mnow1 / sub22
                        End If

                        ' The request t2 fills both the third and the tenth subitem, while the
                        ' shortfall and the limit distance are shown as absolute values.
                        lstv103 = 3
                        item = ListView3.Items.Add("")
                        item.SubItems.Add(t1)
                        item.SubItems.Add(v1)
                        item.SubItems.Add(t2).ForeColor = Color.Navy
                        item.SubItems.Add(t3)
                        item.SubItems.Add(idtop1).ForeColor = Color.DarkGreen
                        item.SubItems.Add(mu).ForeColor = Color.Red
                        item.SubItems.Add(showq1).ForeColor = Color.DarkGreen
                        item.SubItems.Add(Math.Abs(shortq1)).ForeColor = Color.Red
                        item.SubItems.Add(t8st).ForeColor = Color.Navy
                        item.SubItems.Add(t2).ForeColor = Color.DarkGreen
                        item.SubItems.Add(tml).ForeColor = Color.Blue
                        item.SubItems.Add(upl).ForeColor = Color.DarkGreen
                        item.SubItems.Add(Math.Abs(ma)).ForeColor = Color.Red
                        item.SubItems.Add(t6)
                        item.SubItems.Add(kh).ForeColor = Color.Blue
                        item.UseItemStyleForSubItems = False
                    End If
                End If

            End If

        Catch ex As Exception
            ' Any exception, such as a null limit column read into a Decimal, ends the call with
            ' this message; flags already set and a row already started stay as they are.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1636")

        End Try

    End Sub

    ''' <summary>
    ''' Writes one row of fifty values to table_name through the shared connection string CSUD.
    ''' </summary>
    Public Sub Insert_record003(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Null arguments become empty strings, so every value is sent as text and the database
            ' converts it to its column's type.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim names(values.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                names(i) = "@p" & (i + 1)
                cmd.Parameters.AddWithValue(names(i), If(values(i), ""))
            Next
            ' With no column list the fifty values fill the table's columns by position, so the
            ' table must take exactly that count in that order. The table name becomes part of the
            ' command text, and only the values are parameters.
            cmd.CommandText = "insert into " + table_name + " values ( " & String.Join(",", names) & ")"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3226")

        Finally
            ' Runs on success and on failure; errors are only shown, not rethrown, so the caller
            ' gets no sign of whether the row was written.
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
