' Checks a stock movement for one item against its per-store quantities and its limits, and adds a
' row to one of two list views on Form103 when the result needs attention. It also inserts a
' 50-value row into a named table. Mat_limit loads the item from treetable1 and picks the quantity
' column that matches the store's position in stores1. It converts the requested quantity to the
' base unit, then, depending on t5, lists a store that would run out (ListView2) or a total that
' reaches a limit, with a shortfall against bshow3 (ListView3). ul, ll, qq, item, lstv103 and the
' data_*39 objects are form fields, so they keep their values between calls. Insert_record003 does
' not touch Mat_limit's state and opens and closes its own connection on each call.
Imports System.IO.Ports
Imports System.Net.Mail
Imports System.Management

Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only carries the connection that Insert_record003 opens and closes; the insert itself runs
    ''' on a second command that shares this connection.
    ''' </summary>
    Dim oCmd As SqlClient.SqlCommand
    Dim strSQL39 As String
    Dim data_adapter39 As SqlClient.SqlDataAdapter
    Dim data_set39 As DataSet
    Dim data_row39 As DataRow
    ''' <summary>
    ''' amok is set to 1 when a limit is reached and amok1 when a ListView2 row is added; neither is
    ''' reset by the code here.
    ''' </summary>
    Dim kk39, amok, amok1 As Integer
    ''' <summary>
    ''' Overwritten from the matched treetable1 row on each Mat_limit call, and rounded to the
    ''' countn format in the t5 = 1 path.
    ''' </summary>
    Dim ul As Decimal
    Dim ll As Decimal
    ''' <summary>
    ''' Gap between the item total after the movement and whichever limit was reached; it is
    ''' assigned only when one of the two limit branches in Mat_limit applies.
    ''' </summary>
    Dim qq As Decimal
    Dim item As ListViewItem
    ''' <summary>
    ''' Set to 2 after a row is added to ListView2 and to 3 after one is added to ListView3; it is
    ''' left unchanged when no row is added.
    ''' </summary>
    Public lstv103 As Integer

    ''' <summary>
    ''' t1 is the item key, t2 the quantity, t3 the unit name, t5 the mode (2 checks the store
    ''' quantity, 1 checks the item limits) and t6 the store name. Any exception, such as a column
    ''' value that won't convert, is shown in a message box, and the method returns without adding a
    ''' row.
    ''' </summary>
    Public Sub Mat_limit(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As Integer, ByVal t6 As String)
        Dim dse As New DataSet
        Dim dro As DataRow
        Dim q As String
        Dim sa As SqlClient.SqlDataAdapter
        Dim sub1, sub2 As Decimal
        Dim unite1, unite2, unite3, mname, mcheck As String
        Dim data1, data2, data3, data4, data5, data6, data7, data8, data9, data10 As Decimal
        Dim data11, data12, data13, data14, data15, data16 As Decimal
        Dim data36 As Decimal
        Dim data37, data38, data39, data40, data41, data42, data43, data44, data45, data46, data47, data48, data49, data50, data51, data52, data53, data54, data55 As Decimal
        Dim amount2 As Decimal
        Dim al, av, ch, d, shortage As Decimal
        Dim amount, amount1, balance, tbal As Decimal
        Dim balan, camo As Decimal
        Dim amount25, uamount, lamount As Decimal
        Dim bshow6, bsh6 As Decimal
        Try
            ' The key is compared with three columns, so a single key can match more than one row.
            q = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"
            sa = New SqlClient.SqlDataAdapter(q, CSUD)
            sa.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            dse = New DataSet
            sa.Fill(dse)
            ' i is the last row index, and the comparison with "0" passes only when exactly one
            ' row matched; no match (i = -1) or several matches end at the Exit Sub in the outer
            ' Else.
            Dim i As Integer = dse.Tables(0).Rows.Count - 1
            If i = "0" Then
                dro = dse.Tables(0).Rows(i)
                ' Items marked 4 are skipped before any of their values are read.
                If dro("mchek") = "4" Then
                    Exit Sub
                End If
                ul = dro("ulimit")
                ll = dro("llimit")
                sub1 = dro("sub1")
                sub2 = dro("sub2")
                unite1 = dro("unite1")
                unite2 = dro("unite2")
                unite3 = dro("unite3")
                mname = dro("mname")
                mcheck = dro("mchek")
                data36 = Val(dro("trem34"))
                ' In mode 1, an item with both limits at zero has nothing to check.
                If ul = "0" And ll = "0" And t5 = "1" Then
                    Exit Sub
                End If

                ' Per-store quantity columns, mapped in this order to store positions 0 to 34
                ' below: trem41 to trem55 (15 columns), then trem71 to trem74 and trem75 to
                ' trem90.
                data37 = Val(dro("trem41"))
                data38 = Val(dro("trem42"))
                data39 = Val(dro("trem43"))
                data40 = Val(dro("trem44"))

                data41 = Val(dro("trem45"))
                data42 = Val(dro("trem46"))
                data43 = Val(dro("trem47"))
                data44 = Val(dro("trem48"))

                data45 = Val(dro("trem49"))
                data46 = Val(dro("trem50"))
                data47 = Val(dro("trem51"))
                data48 = Val(dro("trem52"))

                data49 = Val(dro("trem53"))
                data50 = Val(dro("trem54"))
                data51 = Val(dro("trem55"))

                data52 = Val(dro("trem71"))
                data53 = Val(dro("trem72"))
                data54 = Val(dro("trem73"))
                data55 = Val(dro("trem74"))

                data1 = Val(dro("trem75"))
                data2 = Val(dro("trem76"))
                data3 = Val(dro("trem77"))
                data4 = Val(dro("trem78"))
                data5 = Val(dro("trem79"))
                data6 = Val(dro("trem80"))
                data7 = Val(dro("trem81"))
                data8 = Val(dro("trem82"))
                data9 = Val(dro("trem83"))
                data10 = Val(dro("trem84"))
                data11 = Val(dro("trem85"))
                data12 = Val(dro("trem86"))
                data13 = Val(dro("trem87"))
                data14 = Val(dro("trem88"))
                data15 = Val(dro("trem89"))
                data16 = Val(dro("trem90"))
                ' A store's position comes from stores1 sorted by snumber, so the nth store reads
                ' the nth column above; adding or renumbering stores shifts which column every
                ' later store reads.
                strSQL39 = "select * from stores1 order by snumber asc"
                data_adapter39 = New SqlClient.SqlDataAdapter(strSQL39, CSUD)
                data_set39 = New DataSet
                data_adapter39.Fill(data_set39)
                kk39 = data_set39.Tables(0).Rows.Count - 1
                If kk39 >= 0 Then
                    For n As Integer = "0" To kk39
                        data_row39 = data_set39.Tables(0).Rows(n)
                        ' Only the first store whose name equals t6 is used. A match at position
                        ' 35 or later, or no match at all, leaves amount2 at its initial 0.
                        If CStr(data_row39("sname")) = t6 Then
                            If n = "0" Then
                                amount2 = data37
                                Exit For
                            ElseIf n = "1" Then
                                amount2 = data38
                                Exit For
                            ElseIf n = 2 Then
                                amount2 = data39
                                Exit For
                            ElseIf n = 3 Then
                                amount2 = data40
                                Exit For
                            ElseIf n = 4 Then
                                amount2 = data41
                                Exit For
                            ElseIf n = 5 Then
                                amount2 = data42
                                Exit For
                            ElseIf n = 6 Then
                                amount2 = data43
                                Exit For
                            ElseIf n = 7 Then
                                amount2 = data44
                                Exit For
                            ElseIf n = 8 Then
                                amount2 = data45
                                Exit For
                            ElseIf n = 9 Then
                                amount2 = data46
                                Exit For
                            ElseIf n = 10 Then
                                amount2 = data47
                                Exit For
                            ElseIf n = 11 Then
                                amount2 = data48
                                Exit For
                            ElseIf n = 12 Then
                                amount2 = data49
                                Exit For
                            ElseIf n = 13 Then
                                amount2 = data50
                                Exit For
                            ElseIf n = 14 Then
                                amount2 = data51
                                Exit For
                            ElseIf n = 15 Then
                                amount2 = data52
                                Exit For
                            ElseIf n = 16 Then
                                amount2 = data53
                                Exit For
                            ElseIf n = 17 Then
                                amount2 = data54
                                Exit For
                            ElseIf n = 18 Then
                                amount2 = data55
                                Exit For
                            ElseIf n = 19 Then
                                amount2 = data1
                                Exit For
                            ElseIf n = 20 Then
                                amount2 = data2
                                Exit For
                            ElseIf n = 21 Then
                                amount2 = data3
                                Exit For
                            ElseIf n = 22 Then
                                amount2 = data4
                                Exit For
                            ElseIf n = 23 Then
                                amount2 = data5
                                Exit For
                            ElseIf n = 24 Then
                                amount2 = data6
                                Exit For
                            ElseIf n = 25 Then
                                amount2 = data7
                                Exit For
                            ElseIf n = 26 Then
                                amount2 = data8
                                Exit For
                            ElseIf n = 27 Then
                                amount2 = data9
                                Exit For
                            ElseIf n = 28 Then
                                amount2 = data10
                                Exit For
                            ElseIf n = 29 Then
                                amount2 = data11
                                Exit For
                            ElseIf n = 30 Then
                                amount2 = data12
                                Exit For
                            ElseIf n = 31 Then
                                amount2 = data13
                                Exit For
                            ElseIf n = 32 Then
                                amount2 = data14
                                Exit For
                            ElseIf n = 33 Then
                                amount2 = data15
                                Exit For
                            ElseIf n = 34 Then
                                amount2 = data16
                                Exit For
                            End If
                            Exit For
                        End If
                    Next
                    ' Formatting with the countn format and parsing the text back rounds amount2
                    ' to that format's precision.
                    amount2 = CDbl(amount2.ToString(countn))
                Else
                    amount2 = "0"
                    amount2 = CDbl(amount2.ToString(countn))
                End If
                ' Items marked 5 return after the store lookup, before any list output.
                If mcheck = 5 Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            ' Converts t2 to the base unit: with t3 = unite2, sub1 = 12 and t2 = 2, amount is 24.
            ' If t3 matches none of the three unit names, amount stays 0.
            If t3 = unite1 Then
                amount = t2 * 1
            ElseIf t3 = unite2 Then
                amount = t2 * sub1
            ElseIf t3 = unite3 Then
                amount = t2 * sub2
            End If
            ' av is the store quantity left after the movement and tbal is the item total from
            ' trem34 after it; for example, amount2 = 100 and amount = 24 give av = 76.
            av = amount2 - amount
            av = CDbl(av.ToString(countn))
            tbal = data36 - amount
            ' Mode 2 lists the item only when the store would be at or below zero.
            If t5 = 2 Then
                If av <= 0 Then
                    If t3 = unite1 Then
                        d = al * 1
                        amount1 = av * 1
                        camo = data36 * 1
                        amount25 = amount2 * 1
                        amount1 = av * 1
                        balance = tbal * 1
                    ElseIf t3 = unite2 Then
                        ' A non-positive factor is replaced by 1 so the division can't fail or
                        ' flip signs; results are then shown in the unit named by t3, so av = -6
                        ' with sub1 = 12 shows as -0.5.
                        If sub1 <= 0 Then
                            sub1 = "1"
                        End If
                        d = al / sub1
                        amount1 = av / sub1
                        camo = data36 / sub1
                        amount25 = amount2 / sub1
                        amount1 = av / sub1
                        balance = tbal / sub1
                    ElseIf t3 = unite3 Then
                        If sub2 <= 0 Then
                            sub2 = "1"
                        End If
                        d = al / sub2
                        amount1 = av / sub2
                        camo = data36 / sub2
                        amount25 = amount2 / sub2
                        amount1 = av / sub2
                        balance = tbal / sub2
                    End If
                    amok1 = "1"
                    lstv103 = 2
                    ' Columns are key, name, total, store quantity, requested quantity, store
                    ' after, total after, unit and store; the list's headers depend on this order.
                    ' UseItemStyleForSubItems = False is required for the per-subitem colours to
                    ' show.
                    item = ListView2.Items.Add("")
                    item.SubItems.Add(t1)
                    item.SubItems.Add(mname)
                    item.SubItems.Add(camo).ForeColor = Color.Blue
                    item.SubItems.Add(amount25).ForeColor = Color.Red
                    item.SubItems.Add(t2).ForeColor = Color.DarkGreen
                    item.SubItems.Add(amount1).ForeColor = Color.Red
                    item.SubItems.Add(balance).ForeColor = Color.Blue
                    item.SubItems.Add(t3)
                    item.SubItems.Add(t6)
                    item.UseItemStyleForSubItems = False
                End If
            ElseIf t5 = "1" Then
                ' Takes bshow6 from the last row returned for this item and store; when no row
                ' exists, it is 0.
                strSQL39 = "select * from bshow3 where bshow1 = @t1 and bshow4 = @t6 order by bshow1 "
                data_adapter39 = New SqlClient.SqlDataAdapter(strSQL39, CSUD)
                data_adapter39.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_adapter39.SelectCommand.Parameters.AddWithValue("@t6", If(t6, ""))
                data_set39 = New DataSet
                data_adapter39.Fill(data_set39)
                kk39 = data_set39.Tables(0).Rows.Count - 1
                If kk39 >= 0 Then
                    data_row39 = data_set39.Tables(0).Rows(kk39)
                    bshow6 = Val(data_row39("bshow6"))
                Else
                    bshow6 = "0"
                End If
                ' shortage is how far av falls below bshow6; for example, bshow6 = 50 and av = 30
                ' give 20. Otherwise it stays 0.
                If av < bshow6 Then
                    shortage = bshow6 - av
                End If
                ul = CDbl(ul.ToString(countn))
                ll = CDbl(ll.ToString(countn))
                ch = ch
                ' The total is flagged when it is at or below ul, or at or above ll, and a zero
                ' value turns off that side. For example, ul = 10 and tbal = 8 give qq = -2, shown
                ' as 2; ll = 100 and tbal = 120 give qq = 20.
                If tbal <= ul And ul <> 0 Then
                    qq = tbal - ul
                    amok = "1"
                ElseIf tbal >= ll And ll <> 0 Then
                    qq = tbal - ll
                    amok = "1"
                End If
                ' Returns when neither enabled limit is reached, e.g. ul = 10, ll = 100 and tbal =
                ' 50.
                If (tbal > ul Or ul = 0) And (tbal < ll Or ll = 0) Then
                    Exit Sub
                End If
                ' The same unit conversion as in mode 2, here also applied to the limits, the gap,
                ' the shortage and bshow6 so that the whole row uses the unit in t3.
                If t3 = unite1 Then
                    amount1 = av * 1
                    uamount = ul * 1
                    lamount = ll * 1
                    ch = qq * 1
                    balance = tbal * 1
                    camo = data36 * 1
                    balan = shortage * 1
                    bsh6 = bshow6 * 1
                    amount1 = av * 1
                    amount25 = amount2 * 1
                ElseIf t3 = unite2 Then
                    If sub1 <= 0 Then
                        sub1 = "1"
                    End If
                    amount1 = av / sub1
                    uamount = ul / sub1
                    lamount = ll / sub1
                    ch = qq / sub1
                    balance = tbal / sub1
                    camo = data36 / sub1
                    balan = shortage / sub1
                    bsh6 = bshow6 / sub1
                    amount1 = av / sub1
                    amount25 = amount2 / sub1
                ElseIf t3 = unite3 Then
                    If sub2 <= 0 Then
                        sub2 = "1"
                    End If
                    amount1 = av / sub2
                    uamount = ul / sub2
                    lamount = ll / sub2
                    ch = qq / sub2
                    balance = tbal / sub2
                    camo = data36 / sub2
                    balan = shortage / sub2
                    bsh6 = bshow6 / sub2
                    amount1 = av / sub2
                    amount25 = amount2 / sub2
                End If
                lstv103 = 3
                ' Columns follow ListView3's layout: t2 appears twice, and the gap and shortage
                ' are shown as absolute values, so the sign of qq is not displayed.
                item = ListView3.Items.Add("")
                item.SubItems.Add(t1)
                item.SubItems.Add(mname)
                item.SubItems.Add(t2).ForeColor = Color.Navy
                item.SubItems.Add(t3)
                item.SubItems.Add(amount25).ForeColor = Color.DarkGreen
                item.SubItems.Add(amount1).ForeColor = Color.Red
                item.SubItems.Add(bsh6).ForeColor = Color.DarkGreen
                item.SubItems.Add(Math.Abs(balan)).ForeColor = Color.Red
                item.SubItems.Add(camo).ForeColor = Color.Navy
                item.SubItems.Add(t2).ForeColor = Color.DarkGreen
                item.SubItems.Add(balance).ForeColor = Color.Blue
                item.SubItems.Add(uamount).ForeColor = Color.DarkGreen
                item.SubItems.Add(Math.Abs(ch)).ForeColor = Color.Red
                item.SubItems.Add(t6)
                item.SubItems.Add(lamount).ForeColor = Color.Blue
                item.UseItemStyleForSubItems = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1636")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of 50 string values into table_name by position. table_name is concatenated
    ''' directly into the SQL text, so it must name a table that takes exactly these 50 values in
    ''' column order. Null arguments are sent as empty strings.
    ''' </summary>
    Public Sub Insert_record003(ByVal table_name As String,
                                ByVal t1 As String, ByVal t2 As String,
                                ByVal t3 As String, ByVal t4 As String,
                                ByVal t5 As String,
                                ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
                                ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String,
                                ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                                ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String,
                                ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
                                ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String,
                                ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim ocmd1 As SqlClient.SqlCommand
        ' Shares oCmd's connection, so the Open call below serves this command too.
        ocmd1 = New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ocmd1.CommandText = "insert into " & table_name & " values (" & " @t1,@t2,@t3,@t4,@t5," &
                                "@t6,@t7,@t8,@t9,@t10," &
                                "@t11,@t12,@t13,@t14,@t15," &
                                "@t16,@t17,@t18,@t19,@t20," &
                                "@t21,@t22,@t23,@t24,@t25," &
                                "@t26,@t27,@t28,@t29,@t30," &
                                "@t31,@t32,@t33,@t34,@t35," &
                                "@t36,@t37,@t38,@t39,@t40," &
                                "@t41,@t42,@t43,@t44,@t45," &
                                "@t46,@t47,@t48,@t49,@t50" & ")"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                      t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                      t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                      t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                      t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            ' Parameter names @t1 to @t50, built from the array index, match the placeholders in
            ' the command text one for one.
            For n As Integer = 0 To values.Length - 1
                ocmd1.Parameters.AddWithValue("@t" & (n + 1).ToString(), If(values(n), ""))
            Next
            ocmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown and not rethrown, so the caller cannot tell that the insert
            ' failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3226")
            Exit Sub
        Finally
            ' Closes the connection after both success and failure, including the Exit Sub in the
            ' Catch block, because Finally runs before the method returns.
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
