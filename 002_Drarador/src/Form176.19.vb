' Works out unit prices for an item and holds the helpers that write item data back to the
' database. Get_price loads the item's row from treetable1 and picks a VAT rate by the picker
' date. It reads the item's own movement table for the latest cost, then chooses a price from the
' price type in t3. deflt_price does a similar pick driven by the bas433 setting. Neither method
' returns a value: results pass through shared variables such as d_price, Pvat, cost and pmony2,
' so callers must read them right after the call.
Imports System.Data.SqlClient
Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    Public Sub Get_price(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        Try
            ' With no customer account in t2, the per-customer last-sale type has nothing to look
            ' up, so it becomes plain last sale. It uses the Arabic label when close_lan is 1 or 3
            ' and the English one when it is 2. Any other close_lan leaves t3 unchanged.
            If (t2 = "" And t3 = "سعرآخر بيع للزبون") Or (t2 = "" And t3 = "Last sale customer") Then
                If close_lan = "1" Or close_lan = "3" Then
                    t3 = "آخر بيع"
                ElseIf close_lan = "2" Then
                    t3 = "Last sale"
                End If


            End If


            strsql12 = "select * from treetable1 where mnumber = @mnumber "
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@mnumber", t1)

            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' Rows.Count - 1 equals 0 only when exactly one item matched mnumber. No match, or
            ' duplicate matches, skip all pricing and give d_price "0" in the Else.
            If kk12 = "0" Then
                data_row12 = data_set12.Tables(0).Rows(kk12)


                ' The yyyy/MM/dd text is fixed-width, so comparing it as text keeps date order
                ' against thresholds written the same way. The thresholds are tried in rising
                ' order bas719, bas722, bas725, and any later date takes trem70.
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")


                '-----------------------

                If datese_vat <= bas719 Then

                    Pvat = Val(data_row12("trem61"))
                ElseIf datese_vat <= bas722 Then
                    Pvat = Val(data_row12("trem68"))
                ElseIf datese_vat <= bas725 Then
                    Pvat = Val(data_row12("trem69"))
                ElseIf datese_vat = bas728 Or datese_vat <> bas728 Then
                    Pvat = Val(data_row12("trem70"))

                End If
                '---------------------------------


                name2 = Modify_table(data_row12("mcom"))
                ' The movement table name comes from passing mcom through Modify_table three
                ' times. The last-sale and last-purchase branches repeat the same derivation.
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                '--------------------
                strSQL13 = "select * from " & name2 & " order by bdate,orderz"
                data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                data_set13 = New DataSet
                data_adapter13.Fill(data_set13)
                ' Rows are ordered by bdate then orderz, so the last row is the newest movement
                ' and its mmed is taken as cost. An empty table gives cost 0, which later makes
                ' every cost-based price 0.
                kk13 = data_set13.Tables(0).Rows.Count - 1
                If kk13 < 0 Then
                    cost = 0
                Else
                    data_row13 = data_set13.Tables(0).Rows(kk13)

                    cost = data_row13("mmed")

                End If

                '____________________
                If t3 = "مستهلك" Or t3 = "Customer" Then
                    ' When pricing is "0", the stored column is the price. When it is "1", the
                    ' column is a markup percentage on cost, e.g. cost 200 with pro6 15 gives 200
                    ' + 200*15/100 = 230. Any other pricing value leaves d_price as it was. The
                    ' branches below map types to columns the same way: Retail pro5, Export or
                    ' empty t3 pro4, Distributor pro3, Half wholesale pro2, Wholesale pro1.
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro6")

                    ElseIf data_row12("pricing") = "1" Then
                        ' A cost that is not positive cannot carry a markup, so the price is
                        ' forced to 0.
                        If cost > "0" Then
                            d_price = cost + ((cost * data_row12("pro6")) / 100)
                        Else
                            d_price = "0"
                        End If

                    End If

                ElseIf t3 = "مفرق" Or t3 = "Retail" Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro5")

                    ElseIf data_row12("pricing") = "1" Then
                        If cost > "0" Then
                            d_price = cost + ((cost * data_row12("pro5")) / 100)
                        Else
                            d_price = "0"
                        End If

                    End If
                ElseIf t3 = "تصدير" Or t3 = "Export" Or t3 = "" Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro4")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > "0" Then
                            d_price = cost + ((cost * data_row12("pro4")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "موزع" Or t3 = "Distributor" Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro3")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > "0" Then
                            d_price = cost + ((cost * data_row12("pro3")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "1/2جملة" Or t3 = "Half wholesale" Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro2")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > "0" Then
                            d_price = cost + ((cost * data_row12("pro2")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "جملة" Or t3 = "Wholesale" Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro1")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > "0" Then
                            d_price = cost + ((cost * data_row12("pro1")) / 100)
                        Else
                            d_price = "0"
                        End If

                    End If
                ElseIf t3 = "آخر بيع" Or t3 = "Last sale" Then
                    ' Only rows whose bkind equals k_name1 or k_name2 are read, and the newest one
                    ' supplies ppu. If none exist, the price is 0.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    '------------------------------------------------

                    k_name1 = "مبيع نقدي"
                    k_name2 = "مبيع آجل"
                    '-----------------------------------
                    strSQL13 = "select * from " + name2 + " where bkind = '" + k_name1 + "' or bkind = '" + k_name2 + "' order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = "0"
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)

                        d_price = data_row13("ppu")
                    End If
                ElseIf t3 = "السعر الوسطي" Or t3 = "Average price" Then


                    ' Average price reuses the mmed cost already read from the newest movement
                    ' row.
                    d_price = cost
                ElseIf t3 = "آخر شراء" Or t3 = "Last purchase" Then
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)

                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"


                    '---------------------------------------------------

                    strSQL13 = "select * from " + name2 + " where bkind = '" + k_name1 + "' or bkind = '" + k_name2 + "' order by bdate,orderz"

                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = "0"
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If

                ElseIf t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer" Then

                    ' AND binds tighter than OR, so this reads as two complete conditions, each
                    ' requiring the same account and item. ppu1 is matched against the item number
                    ' t1. The newest matching bill3 row gives lpay.
                    query34 = "select * from bill3 where acount = @acount and bkind = ' مرتجع مبيع آجل' and ppu1 = @ppu1 or acount = @acount and bkind ='مرتجع مبيع نقدي' and ppu1 = @ppu1 order by bdate,orderz asc"

                    sql_connection34 = New SqlConnection(CSUD)
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@acount", t2)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@ppu1", t1)

                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    da34 = data_set34.Tables(0).Rows.Count - 1

                    If da34 >= 0 Then

                        data_row34 = data_set34.Tables(0).Rows(da34)

                        d_price = data_row34("lpay")
                    Else
                        ' Without a matching bill, the item's pro6 column from treetable1 is used,
                        ' or 0 if the item is absent.
                        query34 = "select * from treetable1 where mnumber = @mnumber"

                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_adapter34.SelectCommand.Parameters.AddWithValue("@mnumber", t1)

                        data_set34 = New DataSet
                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1

                        If kk34 >= 0 Then

                            data_row34 = data_set34.Tables(0).Rows(kk34)
                            d_price = data_row34("pro6")
                        Else
                            d_price = "0"
                        End If
                    End If
                End If

                '--------------------

                d_price = New Decimal(Math.Round(Convert.ToDouble(d_price / TextBox1.Text.Trim), f_count))
                d_price = New Decimal(CDbl(d_price.ToString(countn)))
            Else
                d_price = "0"
            End If

        Catch ex As Exception
            ' Any failure shows the message and leaves d_price at whatever it held when the error
            ' occurred.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2657")
        End Try

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub deflt_price(ByVal matnamex As String, ByVal ac As String)
        ' bas433 values 0 to 5 and 10 read a column straight from the item row matched by mcom. If
        ' several rows match, the last one is used. Values 6 to 9 read the item's movement table
        ' instead. Any other value assigns nothing, so pmony2 keeps its earlier content.
        If bas433 = "0" Or bas433 = "1" Or bas433 = "2" Or bas433 = "3" Or bas433 = "4" Or bas433 = "5" Or bas433 = "10" Then
            query34 = "select * from treetable1 where mcom = @mcom"

            data_adapter34 = New SqlDataAdapter(query34, CSUD)
            data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", matnamex)

            data_set34 = New DataSet
            data_adapter34.Fill(data_set34)
            kk34 = data_set34.Tables(0).Rows.Count - 1

            If kk34 >= 0 Then

                data_row34 = data_set34.Tables(0).Rows(kk34)

                ' The mapping is 0 to pro6, 1 to pro5, 2 to pro4, 3 to pro3, 4 to pro2, 5 to pro1
                ' and 10 to trem6.
                If bas433 = "0" Then
                    pmony2 = data_row34("pro6")
                ElseIf bas433 = "1" Then
                    pmony2 = data_row34("pro5")
                ElseIf bas433 = "2" Then
                    pmony2 = data_row34("pro4")
                ElseIf bas433 = "3" Then
                    pmony2 = data_row34("pro3")
                ElseIf bas433 = 4 Then
                    pmony2 = data_row34("pro2")
                ElseIf bas433 = 5 Then
                    pmony2 = data_row34("pro1")
                ElseIf bas433 = 10 Then
                    pmony2 = data_row34("trem6")

                End If

            End If
        ElseIf bas433 = 6 Or bas433 = 7 Or bas433 = 8 Or bas433 = 9 Then
            name34 = Modify_table(matnamex)
            name34 = Modify_table(name34)
            name34 = Modify_table(name34)

            If bas433 = 6 Then
                ' Setting 6 takes lpay from the newest row of the two listed bkind values. With no
                ' such row it falls back to the item's pro6. If the item is missing too, pmony2 is
                ' not assigned here.
                query34 = "select * from " + name34 + " where bkind = 'مبيع آجل' or bkind ='مبيع نقدي' order by bdate,orderz asc"

                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)

                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1

                If da34 >= 0 Then

                    data_row34 = data_set34.Tables(0).Rows(da34)

                    pmony2 = data_row34("lpay")
                Else
                    query34 = "select * from treetable1 where mcom = @mcom"

                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", matnamex)

                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1

                    If kk34 >= 0 Then

                        data_row34 = data_set34.Tables(0).Rows(kk34)

                        pmony2 = data_row34("pro6")
                    End If
                End If

                If pmony2 = "" Then
                    pmony2 = "0"
                End If

            ElseIf bas433 = 7 Then
                ' Setting 7 takes mmed from the newest movement of any kind, or 0 for an empty
                ' table.
                query34 = "select * from " + name34 + " order by bdate, orderz asc"

                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)

                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1

                If da34 >= 0 Then

                    data_row34 = data_set34.Tables(0).Rows(da34)

                    pmony2 = data_row34("mmed")
                Else
                    pmony2 = "0"
                End If


            ElseIf bas433 = 8 Then
                ' Setting 8 reads lsel from the newest row of the two listed bkind values, or 0
                ' when none exist.
                query34 = "select * from " + name34 + " where bkind = 'شراء نقدي' or bkind ='شراء آجل' order by bdate,orderz asc"

                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)

                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1

                If da34 >= 0 Then

                    data_row34 = data_set34.Tables(0).Rows(da34)

                    pmony2 = data_row34("lsel")
                Else
                    pmony2 = "0"
                End If
                If pmony2 = "" Then
                    pmony2 = "0"
                End If

            ElseIf bas433 = 9 Then
                ' Setting 9 limits the sale rows to account ac through the parameter. The same
                ' precedence as in Get_price applies, so both OR arms carry the account test. It
                ' falls back to pro6 just like setting 6.
                query34 = "select * from " + name34 + " where acount = @acount and bkind = 'مبيع آجل' or acount = @acount and bkind ='مبيع نقدي'order by bdate,orderz asc"

                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_adapter34.SelectCommand.Parameters.AddWithValue("@acount", ac)

                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1

                If da34 >= 0 Then

                    data_row34 = data_set34.Tables(0).Rows(da34)

                    pmony2 = data_row34("lpay")
                Else
                    query34 = "select * from treetable1 where mcom = @mcom"

                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", matnamex)

                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1

                    If kk34 >= 0 Then

                        data_row34 = data_set34.Tables(0).Rows(kk34)

                        pmony2 = data_row34("pro6")
                    End If
                End If
            End If
        End If

        ' An empty pmony2 is turned into "0" before the numeric conversion below.
        If pmony2 = "" Then
            pmony2 = "0"
        End If

        ' The result is rounded to f_count decimals and stored in d_price, the same shared output
        ' Get_price uses. This method has no Try, so database or conversion errors reach the
        ' caller.
        d_price = New Decimal(Math.Round(Convert.ToDouble(pmony2.ToString(countn)), f_count))

    End Sub


    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        ' CheckedChanged fires on the button being checked and on the one being unchecked, so
        ' switching options can run Refdata more than once.
        Refdata()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Refdata()

    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Refdata()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' Form78 gets its inputs through the tzkeer variables, which are filled before the form is
        ' created and shown. Show is modeless, so this form stays usable while Form78 is open.
        tzkeer1 = ComboBox1.Text.Trim
        tzkeer8 = "مبيع"
        tzkeer2 = TextBox1.Text.Trim
        dates = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        tzkeer3 = dates
        tzkeer4 = TextBox3.Text.Trim
        Dim Form78sel As New Form78
        Form78sel.Show()


    End Sub

    '''''''''''-------------''''''''''''''''''''

    Public Sub delet_record11(ByVal table_name As String)

        '-----------------------------------
        oCmd = New SqlCommand

        ' These write helpers use CSQD, while the price lookups above read through CSUD.
        oCmd.Connection = New SqlConnection(CSQD)
        oCmd.Connection.Open()
        ' The delete has no WHERE clause, so every row of table_name is removed. Open is called
        ' before the Try, so a failed connection is not caught here.
        Dim strSql As String = "delete from " + table_name

        Dim strCmd As New SqlCommand(strSql, oCmd.Connection)
        Try
            strCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4181")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    Public Sub Insert_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)


        '-----------------------------------
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSQD)
        ' The VALUES list has no column names, so table_name must have exactly thirteen columns
        ' taking t1 to t13 in column order.
        Dim strSql As String = "insert into " + table_name + " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13)"

        Dim strCmd As New SqlCommand(strSql, oCmd.Connection)
        strCmd.Parameters.AddWithValue("@t1", t1)
        strCmd.Parameters.AddWithValue("@t2", t2)
        strCmd.Parameters.AddWithValue("@t3", t3)
        strCmd.Parameters.AddWithValue("@t4", t4)
        strCmd.Parameters.AddWithValue("@t5", t5)
        strCmd.Parameters.AddWithValue("@t6", t6)
        strCmd.Parameters.AddWithValue("@t7", t7)
        strCmd.Parameters.AddWithValue("@t8", t8)
        strCmd.Parameters.AddWithValue("@t9", t9)
        strCmd.Parameters.AddWithValue("@t10", t10)
        strCmd.Parameters.AddWithValue("@t11", t11)
        strCmd.Parameters.AddWithValue("@t12", t12)
        strCmd.Parameters.AddWithValue("@t13", t13)
        Try
            ' Here Open sits inside the Try, so connection failures are reported by the message
            ' box as well. Finally always closes the connection.
            oCmd.Connection.Open()
            strCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4182")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    '---------------------------------
    Public Sub Update_record22(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)


        ' Sets pro6 to t1 on every row whose mcom equals t2.
        Dim strSql As String = "update " + table_name + " set  pro6 = @pro6 where mcom = @mcom "

        ' oCmd is not created in this method, so it must already hold a connection. In this file
        ' only delet_record11 and Insert_record15 assign one.
        Dim strCmd As New SqlCommand(strSql, oCmd.Connection)
        strCmd.Parameters.AddWithValue("@pro6", t1)
        strCmd.Parameters.AddWithValue("@mcom", t2)

        Try
            oCmd.Connection.Open()
            ' this where i update the records
            strCmd.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1097")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' A ucbos value of "0" blocks opening Form104 with a notice.
        If ucbos = "0" Then
            MsgBox("أنت لا تملك صلاحية الدخول لبطاقة تعريف مادة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            Exit Sub
        End If

        Dim form104sl As New Form104
        ' tex10 is set before ShowDialog, so it is available while the modal Form104 runs.
        tex10 = TextBox10.Text.Trim
        form104sl.ShowDialog()
    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click
        ' new_name10 is cleared before the default Form102 instance opens modally, so no earlier
        ' value carries into it.
        new_name10 = ""
        Form102.ShowDialog()

    End Sub
End Class
