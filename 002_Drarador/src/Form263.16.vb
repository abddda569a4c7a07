' Checks one material's stock in one store against unit conversions and limits, adding a warning
' row to one of two list views, and separately inserts fifty-value rows into a named table.
' Mat_limit loads the material row from treetable1 and picks the store's balance column by the
' store's position in stores1. It subtracts the requested quantity, converted to base units, and
' lists a row in ListView2 when the result is at or below zero (t5 = 2), or in ListView3 when a
' limit is reached (t5 = 1). The fields ul, ll, qq, item and the 39-suffixed query objects are
' scratch state shared across calls. Insert_record003 stands apart and writes its values through
' parameters.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar2

Imports System

Imports System.Data.OleDb

Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only supplies the connection for Insert_record003; the insert itself runs through a second
    ''' command on that same connection.
    ''' </summary>
    Dim oCmd As SqlCommand
    ''' <summary>
    ''' Query scratch reused by Mat_limit for both the stores1 lookup and the bshow3 lookup, so
    ''' after a call it holds whichever query ran last.
    ''' </summary>
    Dim strSQL39 As String
    Dim data_adapter39 As SqlDataAdapter
    Dim data_row39 As DataRow
    ''' <summary>
    ''' Last row index of the latest query, or -1 when it returned no rows.
    ''' </summary>
    Dim kk39 As Integer
    ''' <summary>
    ''' Copied from the material's ulimit and llimit columns at the start of each qualifying call,
    ''' and set back to zero after a ListView3 row is added.
    ''' </summary>
    Dim ul As Decimal
    Dim ll As Decimal
    ''' <summary>
    ''' Signed distance of the balance past whichever limit was reached; ListView3 shows its
    ''' absolute value.
    ''' </summary>
    Dim qq As Decimal

    ''' <summary>
    ''' Set to 2 or 3 after a row is added to ListView2 or ListView3; left unchanged when a call
    ''' adds no row.
    ''' </summary>
    Public lstv103 As Integer
    Dim item As ListViewItem
    ''' <summary>
    ''' t1 is the material number, t2 the quantity, t3 the unit name it is given in, t5 the mode (1
    ''' for limit check, 2 for shortage check) and t6 the store name.
    ''' </summary>
    Public Sub Mat_limit(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As Integer, ByVal t6 As String)
        'store name
        'TAKE TABLE DATA IN DATASET

        Try
            Dim ds4 As New DataSet
            Dim datarow1 As DataRow
            ' The number may match mnumber, trem10 or trem11, so one value can find a material by
            ' any of these columns.
            Dim strSQL4 As String = "select * from treetable1 where mnumber = @t1 " &
              " or trem10 = @t1 or trem11 = @t1"
            Dim objAdapter4 As New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            objAdapter4.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            ds4 = New DataSet()
            objAdapter4.Fill(ds4)
            ' kk1 is the last row index, so comparing it with "0" lets only exactly one matching
            ' row continue; no row or several rows leave through the Else exit.
            Dim kk1 As Integer = ds4.Tables(0).Rows.Count - 1
            Dim unite1, unite2, unite3, mname, mchek As String
            Dim amt6, amt4, amt5 As Decimal
            Dim amt1, amt2, amt3, item1, itemm, bal3, bal4, bal5 As Decimal
            Dim d_7, d_9, d_11, d_13, d_15, d_17, d_19, d_21, d_23, d_25, d_27, d_29, d_31, d_33, d_35, d_37, d_39, d_41, d_43, d_45, d_47, d_49, d_51, d_53, d_55, d_57, d_59, d_61, d_63, d_65, d_67, d_69, d_71, d_73, d_75 As Decimal

            Dim bal1, opb6, prod6, del, bal, sman12, r12, bal11, tqq As Decimal

            If kk1 = "0" Then
                datarow1 = ds4.Tables(0).Rows(kk1)
                ' A material whose mchek is "4" is skipped before any value is read.
                If datarow1("mchek") = "4" Then
                    Exit Sub
                End If

                ul = datarow1("ulimit") : ll = datarow1("llimit")
                sman12 = datarow1("sub1")
                r12 = datarow1("sub2")
                unite1 = datarow1("unite1")
                unite2 = datarow1("unite2")
                unite3 = datarow1("unite3")
                mname = datarow1("mname")
                mchek = datarow1("mchek")
                ' Val turns text that does not start with a number into 0 instead of raising an
                ' error.
                tqq = Val(datarow1("trem34"))

                ' In limit mode, a material with no limits can never be flagged, so it returns
                ' early; shortage mode still continues.
                If ul = 0 And ll = 0 And t5 = 1 Then
                    Exit Sub
                End If


                ' Holds 35 per-store balances: trem41 to trem55 for the first 15 stores and trem71
                ' to trem90 for the next 20.
                d_7 = Val(datarow1("trem41"))
                d_9 = Val(datarow1("trem42"))
                d_11 = Val(datarow1("trem43"))
                d_13 = Val(datarow1("trem44"))
                d_15 = Val(datarow1("trem45"))
                d_17 = Val(datarow1("trem46"))
                d_19 = Val(datarow1("trem47"))
                d_21 = Val(datarow1("trem48"))
                d_23 = Val(datarow1("trem49"))
                d_25 = Val(datarow1("trem50"))
                d_27 = Val(datarow1("trem51"))
                d_29 = Val(datarow1("trem52"))
                d_31 = Val(datarow1("trem53"))
                d_33 = Val(datarow1("trem54"))
                d_35 = Val(datarow1("trem55"))
                d_37 = Val(datarow1("trem71"))
                d_39 = Val(datarow1("trem72"))
                d_41 = Val(datarow1("trem73"))
                d_43 = Val(datarow1("trem74"))
                d_45 = Val(datarow1("trem75"))
                d_47 = Val(datarow1("trem76"))
                d_49 = Val(datarow1("trem77"))
                d_51 = Val(datarow1("trem78"))
                d_53 = Val(datarow1("trem79"))
                d_55 = Val(datarow1("trem80"))
                d_57 = Val(datarow1("trem81"))
                d_59 = Val(datarow1("trem82"))
                d_61 = Val(datarow1("trem83"))
                d_63 = Val(datarow1("trem84"))
                d_65 = Val(datarow1("trem85"))
                d_67 = Val(datarow1("trem86"))
                d_69 = Val(datarow1("trem87"))
                d_71 = Val(datarow1("trem88"))
                d_73 = Val(datarow1("trem89"))
                d_75 = Val(datarow1("trem90"))

                ' A store's position in snumber order, not its number, picks the column. For
                ' example, a t6 matching the third row (i = 2) takes trem43; a name that is not
                ' found, or a position past 34, leaves bal1 at 0.
                strSQL39 = "select * from stores1 order by snumber asc"
                data_adapter39 = New SqlClient.SqlDataAdapter(strSQL39, CSUD)
                data_set39 = New DataSet()
                data_adapter39.Fill(data_set39)
                kk39 = data_set39.Tables(0).Rows.Count - 1
                If kk39 >= 0 Then
                    For i = 0 To kk39
                        data_row39 = data_set39.Tables(0).Rows(i)

                        If data_row39("sname") = t6 Then
                            If i = 0 Then
                                bal1 = d_7
                            ElseIf i = 1 Then
                                bal1 = d_9
                            ElseIf i = 2 Then
                                bal1 = d_11
                            ElseIf i = 3 Then
                                bal1 = d_13
                            ElseIf i = 4 Then
                                bal1 = d_15
                            ElseIf i = 5 Then
                                bal1 = d_17
                            ElseIf i = 6 Then
                                bal1 = d_19
                            ElseIf i = 7 Then
                                bal1 = d_21
                            ElseIf i = 8 Then
                                bal1 = d_23
                            ElseIf i = 9 Then
                                bal1 = d_25
                            ElseIf i = 10 Then
                                bal1 = d_27
                            ElseIf i = 11 Then
                                bal1 = d_29
                            ElseIf i = 12 Then
                                bal1 = d_31
                            ElseIf i = 13 Then
                                bal1 = d_33
                            ElseIf i = 14 Then
                                bal1 = d_35
                            ElseIf i = 15 Then
                                bal1 = d_37
                            ElseIf i = 16 Then
                                bal1 = d_39
                            ElseIf i = 17 Then
                                bal1 = d_41
                            ElseIf i = 18 Then
                                bal1 = d_43
                            ElseIf i = 19 Then
                                bal1 = d_45
                            ElseIf i = 20 Then
                                bal1 = d_47
                            ElseIf i = 21 Then
                                bal1 = d_49
                            ElseIf i = 22 Then
                                bal1 = d_51
                            ElseIf i = 23 Then
                                bal1 = d_53
                            ElseIf i = 24 Then
                                bal1 = d_55
                            ElseIf i = 25 Then
                                bal1 = d_57
                            ElseIf i = 26 Then
                                bal1 = d_59
                            ElseIf i = 27 Then
                                bal1 = d_61
                            ElseIf i = 28 Then
                                bal1 = d_63
                            ElseIf i = 29 Then
                                bal1 = d_65
                            ElseIf i = 30 Then
                                bal1 = d_67
                            ElseIf i = 31 Then
                                bal1 = d_69
                            ElseIf i = 32 Then
                                bal1 = d_71
                            ElseIf i = 33 Then
                                bal1 = d_73
                            ElseIf i = 34 Then
                                bal1 = d_75
                            End If
                            ' Stops at the first name match, so a duplicated store name always
                            ' uses its earliest position.
                            Exit For
                        End If
                    Next
                    ' Formats the balance with countn and assigns the text back to a Decimal, so
                    ' any rounding in that format applies to every later figure.
                    bal1 = bal1.ToString(countn)
                Else
                    ' With no stores defined, the balance is zero.
                    bal1 = "0"
                    bal1 = bal1.ToString(countn)
                End If

                ' Materials with mchek "5" stop here, after the balance lookup but before any list
                ' row.
                If mchek = "5" Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            ' Converts t2 into base units: a factor of 1 for unite1, sub1 for unite2 and sub2 for
            ' unite3. For example, 3 in unite2 with sub1 = 12 gives prod6 = 36. A t3 matching no
            ' unit leaves prod6 at 0.
            If t3 = unite1 Then
                prod6 = t2 * 1
            ElseIf t3 = unite2 Then
                prod6 = t2 * sman12
            ElseIf t3 = unite3 Then
                prod6 = t2 * r12
            End If
            ' The clamp to 1 comes after prod6 is computed, so it affects only the divisions that
            ' convert results back into t3's unit, keeping them from dividing by zero.
            If sman12 <= 0 Then
                sman12 = "1"
            End If
            If r12 <= 0 Then
                r12 = "1"
            End If

            ' Balance left in the store after this quantity, in base units; amt6 applies the same
            ' subtraction to trem34.
            bal = bal1 - prod6
            bal = bal.ToString(countn)
            amt6 = tqq - prod6
            ' Shortage mode lists the material only when the remaining balance would be zero or
            ' negative.
            If t5 = 2 Then
                If bal <= 0 Then
                    ' Divides the base figures back into t3's unit for display. For example, bal1
                    ' = 24 and prod6 = 36 with sub1 = 12 give bal = -12, so amt1 = -1 and amt5 =
                    ' 2.
                    If t3 = unite1 Then
                        item1 = itemm * 1
                        amt1 = bal * 1
                        amt3 = amt6 * 1
                        amt5 = bal1 * 1
                        amt1 = bal * 1
                        amt4 = amt6 * 1
                    ElseIf t3 = unite2 Then
                        item1 = itemm / sman12
                        amt1 = bal / sman12
                        amt3 = amt6 / sman12
                        amt5 = bal1 / sman12
                        amt1 = bal / sman12
                        amt4 = amt6 / sman12
                    ElseIf t3 = unite3 Then
                        item1 = itemm / r12
                        amt1 = bal / r12
                        amt3 = amt6 / r12
                        amt5 = bal1 / r12
                        amt1 = bal / r12
                        amt4 = amt6 / r12
                    End If
                    amok1 = "1" : lstv103 = 2
                    ' Sub-items run in a fixed order: number, name, amt3, amt5, t2, amt4, amt1,
                    ' unit, store.
                    item = ListView2.Items.Add("")  ' adds serail no 
                    item.SubItems.Add(t1)       ' m_number  
                    item.SubItems.Add(mname)    ' m_name
                    item.SubItems.Add(amt3).ForeColor = Color.Blue '' consume qty
                    item.SubItems.Add(amt5).ForeColor = Color.Red '' opening bal
                    item.SubItems.Add(t2).ForeColor = Color.DarkGreen '' prod
                    item.SubItems.Add(amt4).ForeColor = Color.Red '' sman
                    item.SubItems.Add(amt1).ForeColor = Color.Blue '' balance 
                    item.SubItems.Add(t3)
                    item.SubItems.Add(t6)
                    ' Without this, WinForms draws every sub-item in the item's own colour and
                    ' ignores the ForeColor values set above.
                    item.UseItemStyleForSubItems = False
                End If
            ElseIf t5 = 1 Then
                Dim sprice, bal6, bal8, bal7, bal2 As Decimal
                ' When several rows match, the last one returned supplies bshow6; when none match,
                ' the figure is 0.
                strSQL39 = "select * from bshow3 where bshow1 = @t1 and bshow4 = @t6 order by bshow1 "
                data_adapter39 = New SqlClient.SqlDataAdapter(strSQL39, CSUD)
                data_adapter39.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_adapter39.SelectCommand.Parameters.AddWithValue("@t6", If(t6, ""))
                data_set39 = New DataSet()
                data_adapter39.Fill(data_set39)
                kk39 = data_set39.Tables(0).Rows.Count - 1
                If kk39 >= 0 Then
                    data_row39 = data_set39.Tables(0).Rows(kk39)
                    sprice = Val(data_row39("bshow6"))
                Else
                    sprice = "0"
                End If

                ' bal4 is the gap up to the bshow6 figure and stays 0 when the balance already
                ' reaches it.
                If bal < sprice Then
                    bal4 = sprice - bal
                End If

                ul = ul.ToString(countn)
                ll = ll.ToString(countn)
                bal5 = bal5

                ' A nonzero ul is checked first and is reached when the balance is at or below it;
                ' otherwise a nonzero ll is reached when the balance is at or above it. For
                ' example, ul = 10, ll = 100 and bal = 8 give qq = -2, which is shown as 2.
                If bal <= ul And ul <> "0" Then
                    qq = bal - ul

                    amok = "1"
                ElseIf bal >= ll And ll <> "0" Then
                    qq = bal - ll
                    amok = "1"
                End If

                ' Leaves when neither nonzero limit was reached, mirroring the tests above. For
                ' example, bal = 50 with ul = 10 and ll = 100 returns without a row.
                If (bal > ul Or ul = "0") And (bal < ll Or ll = "0") Then
                    Exit Sub
                End If
                ' Every figure that was in base units is divided by t3's factor, so the row shows
                ' values in the unit the quantity was entered in.
                If t3 = unite1 Then
                    amt1 = bal * 1
                    amt2 = ul * 1
                    amt3 = ll * 1
                    bal5 = qq * 1
                    amt4 = bal * 1
                    item1 = itemm * 1
                    bal2 = bal1 * 1
                    bal3 = bal4 * 1
                    bal6 = sprice * 1
                    amt1 = bal * 1
                    amt5 = bal1 * 1
                ElseIf t3 = unite2 Then
                    amt1 = bal / sman12
                    amt2 = ul / sman12
                    amt3 = ll / sman12
                    bal5 = qq / sman12
                    amt4 = bal / sman12
                    item1 = itemm / sman12
                    bal2 = bal1 / sman12
                    bal3 = bal4 / sman12
                    bal6 = sprice / sman12
                    amt1 = bal / sman12
                    amt5 = bal1 / sman12
                ElseIf t3 = unite3 Then
                    amt1 = bal / r12
                    amt2 = ul / r12
                    amt3 = ll / r12
                    bal5 = qq / r12
                    amt4 = bal / r12
                    item1 = itemm / r12
                    bal2 = bal1 / r12
                    bal3 = bal4 / r12
                    bal6 = sprice / r12
                    amt1 = bal / r12
                    amt5 = bal1 / r12
                End If
                lstv103 = 3
                item = ListView3.Items.Add("")  ' adds serail no
                item.SubItems.Add(t1)       ' m_number 
                item.SubItems.Add(mname)    ' m_name
                item.SubItems.Add(t2).ForeColor = Color.Navy '' cons qty
                item.SubItems.Add(t3)
                item.SubItems.Add(amt5).ForeColor = Color.DarkGreen '' open bal
                item.SubItems.Add(amt1).ForeColor = Color.Red '' max consume
                item.SubItems.Add(bal6).ForeColor = Color.DarkGreen '' sprice
                ' Absolute values hide the sign, so the column shows only the size of the gap.
                item.SubItems.Add(Math.Abs(bal3)).ForeColor = Color.Red '' sprice bal
                item.SubItems.Add(amt4).ForeColor = Color.Navy '' bal
                item.SubItems.Add(t2).ForeColor = Color.DarkGreen '' produt
                item.SubItems.Add(amt2).ForeColor = Color.Blue '' upl
                item.SubItems.Add(amt3).ForeColor = Color.DarkGreen '' llim
                item.SubItems.Add(Math.Abs(bal5)).ForeColor = Color.Red '' uplimit or lli bal
                item.SubItems.Add(t6)
                ' The last column repeats ll as formatted above, not divided by the unit factor.
                item.SubItems.Add(ll).ForeColor = Color.Blue '' limit
                item.UseItemStyleForSubItems = False
                ' Clears the shared limits and their converted copies once the row is written.
                ul = "0"
                amt2 = "0"
                ll = "0"
                amt3 = "0"
            End If

        Catch ex As Exception
            ' Any failure, such as a non-numeric column in a Decimal assignment, ends the call
            ' with a message box and adds no row.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1636")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of fifty string values into table_name, in that table's column order.
    ''' </summary>
    Public Sub Insert_record003(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
     ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
     ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
     ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String,
     ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd1 = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                     t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                     t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                     t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                     t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            ' Builds the parameter names @p1 to @p50, each paired with the value in the same
            ' position; a Nothing value is sent as an empty string.
            Dim names(values.Length - 1) As String
            For n As Integer = 0 To values.Length - 1
                names(n) = "@p" & (n + 1)
                oCmd1.Parameters.AddWithValue(names(n), If(values(n), ""))
            Next
            ' Without a column list, the table must take exactly fifty values in its own column
            ' order. table_name goes into the text as given, while each value goes through a
            ' parameter.
            oCmd1.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            oCmd1.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors from opening the connection or running the insert are shown in a message box
            ' and not passed to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3226")
        Finally
            ' Runs whether or not Open succeeded, so the connection is released on every path.
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
