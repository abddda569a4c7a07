' Builds price hints and an opening balance for a form that reads SQL Server tables. On a mouse-up
' in the grid, the current row's item code, name and unit are looked up in treetable1, which names
' a per-item table. That table supplies the last general purchase price, the last price for the
' account typed in TextBox2, and an average. Each is scaled to the row's unit, optionally divided
' by the number in TextBox1, and shown in menu items. Prev sums debits and credits from an account
' table up to a date and order position, converting rows by their own factor and TextBox1, and
' writes the net to Label29. Both methods share form-level adapters, datasets and the connection
' string CSUD, and report errors in a message box tagged with their own code.
Imports System.Data.SqlClient
Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after each mouse release on the grid and works on whichever row is current at that
    ''' moment, not on the clicked point; it refills ToolStripComboBox1 with the item's three units
    ''' and refreshes the price menu items.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        Dim ma As Integer
        Dim m2 As String
        Dim m3 As String
        Dim m4 As String
        Dim m5 As String
        Dim uni1 As Decimal
        Dim uni2 As Decimal
        Dim semder As Decimal
        Dim semder2 As Decimal
        Dim lsell2 As Decimal

        Try 'MAIN Try
            ' Committing the edit first makes the cell values read below match what the user just
            ' typed.
            DataGridView1.EndEdit()
            If DataGridView1.Rows.Count - 1 < -1 Then Exit Sub

            ' If no cell is current, for example in an empty grid, CurrentCell is Nothing and the
            ' access throws, so the handler leaves quietly instead of showing an error.
            Try  'avoid selectionChange problem
                Dim da4 As Integer = DataGridView1.CurrentCell.ColumnIndex
                ma = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub
            End Try

            ' A cell value that cannot be converted to its variable's type stops the handler
            ' without any message; m2 is reused later for the account text.
            Try
                i_kode = DataGridView1.Rows(ma).Cells("Column1").Value
                i_name = DataGridView1.Rows(ma).Cells("Column2").Value
                m5 = DataGridView1.Rows(ma).Cells("Column4").Value
                m2 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Catch ex As Exception
                Exit Sub
            End Try


            ToolStripMenuItem19.Text = i_name
            ToolStripComboBox1.Items.Clear()

            ' Each treetable1 row gives an item's three unit names, the two factors sub1 and sub2,
            ' and the name of the item's own table in mcom.
            strSql11 = "select * from treetable1 where mnumber = @mnumber "
            data_adapter11 = New SqlDataAdapter(strSql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(i_kode, ""))
            data_set11 = New DataSet()
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1

            ' Only exactly one match proceeds; no match or duplicate rows for the code leave the
            ' combo empty and the price items as they were.
            If kk11 = 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                ToolStripComboBox1.Items.Add(data_row11("unite1"))
                ToolStripComboBox1.Items.Add(data_row11("unite2"))
                ToolStripComboBox1.Items.Add(data_row11("unite3"))

                ToolStripComboBox1.Text = data_row11("unite1")
                m3 = data_row11("unite1")
                m4 = data_row11("unite2")
                dd = data_row11("unite3")
                uni1 = data_row11("sub1")
                uni2 = data_row11("sub2")
                name2 = data_row11("mcom")

                ' A table name cannot be bound as a parameter, so it goes through Modify_table
                ' three times before being concatenated into the SQL text.
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)


                ' AND binds tighter than OR, so this reads as (i5 and unit) or (i6 and unit); with
                ' TOP 1 and descending bdate then orderz, the single row returned is the newest
                ' one for the row's unit.
                query3 = "select top 1 * from " & name2 & " where mat11 = 'i5' and unite = @unite or mat11 = 'i6' and unite = @unite order by bdate DESC ,orderz DESC"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", If(m5, ""))
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1
                If da3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(da3)

                    lsell2 = data_row3("lsel")


                Else
                    ' When no i5 or i6 row exists for the unit, i15 and i13 rows are tried next,
                    ' and with neither the general price falls back to 0.
                    query3 = "select top 1 * from " & name2 & " where mat11 = 'i15' and unite = @unite or mat11 = 'i13' and unite = @unite order by bdate DESC ,orderz DESC"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", If(m5, ""))
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1
                    If da3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(da3)

                        lsell2 = data_row3("lsel")

                    Else
                        lsell2 = 0
                    End If

                End If

                ' The average comes from the newest row of the table, whatever its type or unit.
                query3 = "select top 1 * from " & name2 & " order by bdate DESC ,orderz DESC"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1

                Dim mmed As Decimal

                If da3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(da3)


                    mmed = data_row3("mmed")


                Else
                    mmed = 0
                End If
                'convert unit

                If m5 = m3 Then
                    mmed = mmed * 1
                ElseIf m5 = m4 Then
                    mmed = mmed * 1
                ElseIf m5 = dd Then
                    mmed = mmed * 1

                End If



                'last

                m2 = TextBox2.Text.Trim
                ' The supplier price is searched only when TextBox2 holds an account; if that
                ' account has no row for this unit, semder keeps its initial 0.
                If m2 <> "" Then
                    query3 = "select top 1 * from " & name2 & " where acount = @acount and unite = @unite  order by bdate DESC,orderz DESC"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", m2)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", If(m5, ""))
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1
                    If da3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(da3)


                        semder = data_row3("lsel")

                    End If
                Else
                    semder = 0
                End If


                ' A row in the first unit keeps its values, one in the second unit is multiplied
                ' by sub1 and one in the third by sub2; e.g. lsel 2.5 with sub1 12 gives 30 for
                ' the second unit.
                If m3 = m5 Then
                    lsell2 = lsell2 * 1
                    semder = semder * 1
                    semder2 = semder2 * 1
                    mmed = mmed * 1
                ElseIf m4 = m5 Then
                    lsell2 = lsell2 * uni1
                    semder = semder * uni1
                    semder2 = semder2 * uni1
                    mmed = mmed * uni1

                ElseIf dd = m5 Then
                    lsell2 = lsell2 * uni2
                    semder = semder * uni2
                    semder2 = semder2 * uni2
                    mmed = mmed * uni2
                End If

                ' With aml set to "1", each value is divided by the text in TextBox1 and formatted
                ' with countn; e.g. 30 divided by 4 with countn "0.00" gives 7.50. Non-numeric or
                ' zero text throws and reaches the outer Catch.
                If aml = "1" Then
                    lsell2 = (Convert.ToDecimal(lsell2) / TextBox1.Text.Trim).ToString(countn)
                    semder = (Convert.ToDecimal(semder) / TextBox1.Text.Trim).ToString(countn)
                    semder2 = (Convert.ToDecimal(semder2) / TextBox1.Text.Trim).ToString(countn)
                    mmed = (Convert.ToDecimal(mmed) / TextBox1.Text.Trim).ToString(countn)
                End If

                ' ucba decides whether the three lines (general last purchase price, last purchase
                ' price for the supplier, average price) are shown at all.
                If ucba = "1" Then
                    ToolStripMenuItem11.Text = "سعر آخر شراء عام             :  " & lsell2
                    ToolStripMenuItem9.Text = "سعر آخر شراء للمورد       :  " & semder
                    ToolStripMenuItem10.Text = "السعر الوسطي             :  " & mmed
                    ToolStripMenuItem11.Visible = True
                    ToolStripMenuItem9.Visible = True
                    ToolStripMenuItem10.Visible = True

                Else
                    ToolStripMenuItem11.Visible = False
                    ToolStripMenuItem9.Visible = False
                    ToolStripMenuItem10.Visible = False
                End If

            End If


        Catch ex As Exception
            ' Any other failure, such as a missing column or a DBNull read into a Decimal, is
            ' reported with the code R1157.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1157")

        End Try
    End Sub
    ''' <summary>
    ''' Sums the entries of account table aco that come before the position given by strtdate and
    ''' t4, and shows debit minus credit in Label29; rows whose acunt4 equals t3 are taken as they
    ''' are, and t3 defaults to bas42.
    ''' </summary>
    Sub Prev(aco As String, strtdate As String, t3 As String, t4 As String)

        Dim i24 As Integer
        Dim deb As Decimal
        Dim cred As Decimal
        Dim m12 As String
        Try

            ' An empty account name shows 0 and moves focus to TextBox7 without querying.
            If aco = "" Then
                Label29.Text = 0
                TextBox7.Focus()
                Exit Sub
            End If
            If t3 = "" Then
                t3 = bas42
            End If

            aco = Modify_table(aco)
            aco = Modify_table(aco)
            aco = Modify_table(aco)


            ' Reads as dedate < start OR (dedate = start AND orderz < t4), so entries on the start
            ' date count only when they come earlier in order; both values are bound as strings.
            query35 = "select * from " & aco & " where dedate < @strtdate or dedate = @strtdate and orderz < @t4 order by dedate,orderz  "
            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            data_adapter35.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter35.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
            data_set35 = New DataSet()
            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1
            deb = 0
            cred = 0
            Dim deb0 As Decimal = 0
            Dim cred0 As Decimal = 0
            Dim sto1 As Decimal = 0
            Dim conv As Decimal

            If kk35 >= 0 Then 'There is exist record or records
                For i24 = 0 To kk35 'For1.Start
                    data_row35 = data_set35.Tables(0).Rows(i24)
                    ' An empty acunt4 is treated as bas42.
                    m12 = data_row35("acunt4")
                    If m12 = "" Then
                        m12 = bas42
                    End If
                    ' A missing or "0" factor in acunt5 becomes 1, so the multiplication below
                    ' leaves the amount unchanged.
                    If data_row35("acunt5") = "" Or data_row35("acunt5") = "0" Then
                        conv = 1
                    ElseIf data_row35("acunt5") <> "" Then

                        conv = data_row35("acunt5")
                    End If

                    ' Rows whose acunt4 equals bas42 take their amounts from debt and credit, all
                    ' others from acunt2 and acunt3 with empty text counting as 0; Val also gives
                    ' 0 for text that does not start with a number.
                    If m12 = t3 And m12 = bas42 Then


                        deb0 = Val(data_row35("debt"))

                        cred0 = Val(data_row35("credit"))


                    ElseIf m12 = t3 And m12 <> bas42 Then
                        If data_row35("acunt2") = "" Then
                            deb0 = 0
                        ElseIf data_row35("acunt2") <> "" Then
                            deb0 = Val(data_row35("acunt2"))
                        End If
                        If data_row35("acunt3") = "" Then
                            cred0 = 0
                        ElseIf data_row35("acunt3") <> "" Then
                            cred0 = Val(data_row35("acunt3"))
                        End If

                    ElseIf m12 <> t3 And m12 <> bas42 Then
                        If data_row35("acunt2") = "" Then
                            deb0 = 0
                        ElseIf data_row35("acunt2") <> "" Then
                            deb0 = Val(data_row35("acunt2"))
                        End If
                        If data_row35("acunt3") = "" Then
                            cred0 = 0
                        ElseIf data_row35("acunt3") <> "" Then
                            cred0 = Val(data_row35("acunt3"))
                        End If

                    ElseIf m12 <> t3 And m12 = bas42 Then


                        deb0 = Val(data_row35("debt"))

                        cred0 = Val(data_row35("credit"))


                    End If
                    ' Rows matching t3 are summed unchanged, bas42 rows are divided by the
                    ' TextBox1 value, and other rows are first multiplied by their acunt5 factor;
                    ' e.g. acunt2 50, factor 2 and TextBox1 4 give a debit of 25. Only positive
                    ' amounts are converted.
                    If m12 <> t3 And m12 = bas42 Then
                        If deb0 > 0 Then
                            deb0 = deb0 / Val(TextBox1.Text)
                        End If
                        If cred0 > 0 Then
                            cred0 = cred0 / Val(TextBox1.Text)
                        End If

                    ElseIf m12 <> t3 And m12 <> bas42 Then

                        If deb0 > 0 Then
                            deb0 = (deb0 * conv) / Val(TextBox1.Text)

                        End If
                        If cred0 > 0 Then
                            cred0 = (cred0 * conv) / Val(TextBox1.Text)

                        End If
                    End If


                    deb = deb + deb0
                    cred = cred + cred0

                Next i24

            Else
                ' With no earlier entries the balance is shown as "0" and nothing is summed.
                Label29.Text = "0"
                TextBox7.Focus()
                Exit Sub
            End If

            ' A negative result means credits exceed debits; it is formatted with countn before
            ' being shown.
            sto1 = (deb - cred)
            Label29.Text = CDbl(sto1.ToString(countn))
        Catch ex As Exception
            ' Failures such as a zero in TextBox1 or a non-numeric acunt5 are reported with the
            ' code R1158.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1158")
        End Try
    End Sub
End Class
