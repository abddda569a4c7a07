' Builds an account summary in two ways: new_acounts merges the credit and debit staging tables
' into one output table, and fra totals the debits and credits of one ledger table over a date
' range and records the totals. new_acounts uses ListBox1 and ListBox2 as flat buffers with nine
' items per source row, pads the shorter buffer so both hold the same number of blocks, formats
' the eight amount slots, and writes one combined record per block through insert_record3. fra
' reads the class fields strtdate, enddate and price_i153, writes its totals into deb, cre and
' bal, and records them through insert_record4.
Partial Public Class Form17
    Inherits System.Windows.Forms.Form

    Dim data_row As DataRow
    ''' <summary>
    ''' These dates are held as strings and compared with ffdate as strings, so the ordering is
    ''' textual. fra reads both but never sets them, so they must be assigned before fra is called.
    ''' </summary>
    Dim enddate, strtdate As String
    ''' <summary>
    ''' Class-level counter that new_acounts uses for its fill and padding loops; anything else that
    ''' uses i during those loops changes it.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' fra resets these to zero on each call and leaves the latest totals here. They stay set even
    ''' when fra exits early because names is empty.
    ''' </summary>
    Dim deb, cre, bal As Decimal
    ''' <summary>
    ''' fra reads this as the amount of the extra opening-stock row; no method in this file assigns
    ''' it.
    ''' </summary>
    Dim price_i153 As Decimal
    ''' <summary>
    ''' ListBox1 holds the credit buffer and ListBox2 the debit buffer. Items are laid out in blocks
    ''' of nine per row: index 9*r is the account and 9*r+1 to 9*r+8 are the eight amounts.
    ''' </summary>
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Pairs the r-th credit row with the r-th debit row by position, not by account, and writes
    ''' each pair as one record to the table named tname. Both list boxes are cleared first, so no
    ''' leftover items shift the nine-item block offsets.
    ''' </summary>
    Sub new_acounts(tname As String)

        Dim dset, dset_deb As New DataSet
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''  اخذ قيود مجموع الدائن        
        Dim sql = "select * from tcredit"
        ' Every row of tcredit is read with no filter, through the CSQD connection.
        Dim da As New SqlClient.SqlDataAdapter(sql, CSQD)
        dset = New DataSet
        da.Fill(dset)
        Dim coun1 As Integer = dset.Tables(0).Rows.Count - 1
        For i = 0 To coun1
            data_row = dset.Tables(0).Rows(i)
            ListBox1.Items.Add(data_row.Item("acount1"))
            ListBox1.Items.Add(data_row.Item("cre1"))
            ListBox1.Items.Add(data_row.Item("cre2"))
            ListBox1.Items.Add(data_row.Item("cre3"))
            ListBox1.Items.Add(data_row.Item("cre4"))
            ListBox1.Items.Add(data_row.Item("cre5"))
            ListBox1.Items.Add(data_row.Item("cre6"))
            ListBox1.Items.Add(data_row.Item("cre7"))
            ListBox1.Items.Add(data_row.Item("cre8"))
        Next

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''  اخذ قيود مجموع المدين        

        Dim sql_deb = "select * from tdebt"
        Dim da_deb As New SqlClient.SqlDataAdapter(sql_deb, CSQD)
        dset_deb = New DataSet
        da_deb.Fill(dset_deb)

        ' Like coun1, this is the last row index, so an empty table gives -1.
        Dim coun1_deb As Integer = dset_deb.Tables(0).Rows.Count - 1

        For i = 0 To coun1_deb
            data_row = dset_deb.Tables(0).Rows(i)
            ListBox2.Items.Add(data_row.Item("acount"))
            ListBox2.Items.Add(data_row.Item("deb1"))
            ListBox2.Items.Add(data_row.Item("deb2"))
            ListBox2.Items.Add(data_row.Item("deb3"))
            ListBox2.Items.Add(data_row.Item("deb4"))
            ListBox2.Items.Add(data_row.Item("deb5"))
            ListBox2.Items.Add(data_row.Item("deb6"))
            ListBox2.Items.Add(data_row.Item("deb7"))
            ListBox2.Items.Add(data_row.Item("deb8"))
        Next i

        Dim coun3 As Integer

        ' Pads the shorter buffer with blank items until both hold coun3+1 blocks. For example, 3
        ' credit rows and 1 debit row give coun1=2 and coun1_deb=0, so i runs from 1 to 18 and
        ' adds 18 blanks, taking ListBox2 from 9 items to 27.
        If coun1 > coun1_deb Then
            coun3 = coun1

            For i = 9 * coun1_deb + 1 To 9 * coun1

                ListBox2.Items.Add("")

            Next i

        ElseIf coun1 < coun1_deb Then
            coun3 = coun1_deb
            For i = 9 * coun1 + 1 To 9 * coun1_deb
                ListBox1.Items.Add("")
            Next i
        ElseIf coun1 = coun1_deb Then
            ' With both tables empty there is nothing to merge. The method returns here, before
            ' delet_record is reached.
            If coun1 = -1 And coun1_deb = -1 Then Exit Sub
            coun3 = coun1

        End If

        ' One pass per merged block. The account slot 9*m is left as loaded, and only the eight
        ' amount slots are rewritten.
        For m = 0 To coun3

            ' Each amount slot follows the same rule: a blank padding item stays blank, a value
            ' equal to zero is stored as the number 0, and any other value is parsed with Val and
            ' formatted with the format string count.
            If ListBox1.Items.Item(9 * m + 1) = "" Then
                ListBox1.Items.Item(9 * m + 1) = ListBox1.Items.Item(9 * m + 1)
            ElseIf ListBox1.Items.Item(9 * m + 1) = 0 Then
                ListBox1.Items.Item(9 * m + 1) = 0
            ElseIf Val(ListBox1.Items.Item(9 * m + 1)) <> 0 Then
                ListBox1.Items.Item(9 * m + 1) = Format(Val(ListBox1.Items.Item(9 * m + 1)), count)
            End If

            If ListBox1.Items.Item(9 * m + 2) = "" Then
                ListBox1.Items.Item(9 * m + 2) = ListBox1.Items.Item(9 * m + 2)
            ElseIf ListBox1.Items.Item(9 * m + 2) = 0 Then
                ListBox1.Items.Item(9 * m + 2) = 0
            ElseIf Val(ListBox1.Items.Item(9 * m + 2)) <> 0 Then
                ListBox1.Items.Item(9 * m + 2) = Format(Val(ListBox1.Items.Item(9 * m + 2)), count)
            End If

            If ListBox1.Items.Item(9 * m + 3) = "" Then
                ListBox1.Items.Item(9 * m + 3) = ListBox1.Items.Item(9 * m + 3)
            ElseIf ListBox1.Items.Item(9 * m + 3) = 0 Then
                ListBox1.Items.Item(9 * m + 3) = 0
            ElseIf Val(ListBox1.Items.Item(9 * m + 3)) <> 0 Then
                ListBox1.Items.Item(9 * m + 3) = Format(Val(ListBox1.Items.Item(9 * m + 3)), count)
            End If

            If ListBox1.Items.Item(9 * m + 4) = "" Then
                ListBox1.Items.Item(9 * m + 4) = ListBox1.Items.Item(9 * m + 4)
            ElseIf ListBox1.Items.Item(9 * m + 4) = 0 Then
                ListBox1.Items.Item(9 * m + 4) = 0
            ElseIf Val(ListBox1.Items.Item(9 * m + 4)) <> 0 Then
                ListBox1.Items.Item(9 * m + 4) = Format(Val(ListBox1.Items.Item(9 * m + 4)), count)
            End If

            If ListBox1.Items.Item(9 * m + 5) = "" Then
                ListBox1.Items.Item(9 * m + 5) = ListBox1.Items.Item(9 * m + 5)
            ElseIf ListBox1.Items.Item(9 * m + 5) = 0 Then
                ListBox1.Items.Item(9 * m + 5) = 0
            ElseIf Val(ListBox1.Items.Item(9 * m + 5)) <> 0 Then
                ListBox1.Items.Item(9 * m + 5) = Format(Val(ListBox1.Items.Item(9 * m + 5)), count)
            End If

            If ListBox1.Items.Item(9 * m + 6) = "" Then
                ListBox1.Items.Item(9 * m + 6) = ListBox1.Items.Item(9 * m + 6)
            ElseIf ListBox1.Items.Item(9 * m + 6) = 0 Then
                ListBox1.Items.Item(9 * m + 6) = 0
            ElseIf Val(ListBox1.Items.Item(9 * m + 6)) <> 0 Then
                ListBox1.Items.Item(9 * m + 6) = Format(Val(ListBox1.Items.Item(9 * m + 6)), count)
            End If

            If ListBox1.Items.Item(9 * m + 7) = "" Then
                ListBox1.Items.Item(9 * m + 7) = ListBox1.Items.Item(9 * m + 7)
            ElseIf ListBox1.Items.Item(9 * m + 7) = 0 Then
                ListBox1.Items.Item(9 * m + 7) = 0
            ElseIf Val(ListBox1.Items.Item(9 * m + 7)) <> 0 Then
                ListBox1.Items.Item(9 * m + 7) = Format(Val(ListBox1.Items.Item(9 * m + 7)), count)
            End If

            If ListBox1.Items.Item(9 * m + 8) = "" Then
                ListBox1.Items.Item(9 * m + 8) = ListBox1.Items.Item(9 * m + 8)
            ElseIf ListBox1.Items.Item(9 * m + 8) = 0 Then
                ListBox1.Items.Item(9 * m + 8) = 0
            ElseIf Val(ListBox1.Items.Item(9 * m + 8)) <> 0 Then
                ListBox1.Items.Item(9 * m + 8) = Format(Val(ListBox1.Items.Item(9 * m + 8)), count)
            End If

            ' The same rule is applied to the debit block, so both sides reach insert_record3 in
            ' the same form.
            If ListBox2.Items.Item(9 * m + 1) = "" Then
                ListBox2.Items.Item(9 * m + 1) = ListBox2.Items.Item(9 * m + 1)
            ElseIf ListBox2.Items.Item(9 * m + 1) = 0 Then
                ListBox2.Items.Item(9 * m + 1) = 0
            ElseIf Val(ListBox2.Items.Item(9 * m + 1)) <> 0 Then
                ListBox2.Items.Item(9 * m + 1) = Format(Val(ListBox2.Items.Item(9 * m + 1)), count)
            End If

            If ListBox2.Items.Item(9 * m + 2) = "" Then
                ListBox2.Items.Item(9 * m + 2) = ListBox2.Items.Item(9 * m + 2)
            ElseIf ListBox2.Items.Item(9 * m + 2) = 0 Then
                ListBox2.Items.Item(9 * m + 2) = 0
            ElseIf Val(ListBox2.Items.Item(9 * m + 2)) <> 0 Then
                ListBox2.Items.Item(9 * m + 2) = Format(Val(ListBox2.Items.Item(9 * m + 2)), count)
            End If

            If ListBox2.Items.Item(9 * m + 3) = "" Then
                ListBox2.Items.Item(9 * m + 3) = ListBox2.Items.Item(9 * m + 3)
            ElseIf ListBox2.Items.Item(9 * m + 3) = 0 Then
                ListBox2.Items.Item(9 * m + 3) = 0
            ElseIf Val(ListBox2.Items.Item(9 * m + 3)) <> 0 Then
                ListBox2.Items.Item(9 * m + 3) = Format(Val(ListBox2.Items.Item(9 * m + 3)), count)
            End If

            If ListBox2.Items.Item(9 * m + 4) = "" Then
                ListBox2.Items.Item(9 * m + 4) = ListBox2.Items.Item(9 * m + 4)
            ElseIf ListBox2.Items.Item(9 * m + 4) = 0 Then
                ListBox2.Items.Item(9 * m + 4) = 0
            ElseIf Val(ListBox2.Items.Item(9 * m + 4)) <> 0 Then
                ListBox2.Items.Item(9 * m + 4) = Format(Val(ListBox2.Items.Item(9 * m + 4)), count)
            End If

            If ListBox2.Items.Item(9 * m + 5) = "" Then
                ListBox2.Items.Item(9 * m + 5) = ListBox2.Items.Item(9 * m + 5)
            ElseIf ListBox2.Items.Item(9 * m + 5) = 0 Then
                ListBox2.Items.Item(9 * m + 5) = 0
            ElseIf Val(ListBox2.Items.Item(9 * m + 5)) <> 0 Then
                ListBox2.Items.Item(9 * m + 5) = Format(Val(ListBox2.Items.Item(9 * m + 5)), count)
            End If

            If ListBox2.Items.Item(9 * m + 6) = "" Then
                ListBox2.Items.Item(9 * m + 6) = ListBox2.Items.Item(9 * m + 6)
            ElseIf ListBox2.Items.Item(9 * m + 6) = 0 Then
                ListBox2.Items.Item(9 * m + 6) = 0
            ElseIf Val(ListBox2.Items.Item(9 * m + 6)) <> 0 Then
                ListBox2.Items.Item(9 * m + 6) = Format(Val(ListBox2.Items.Item(9 * m + 6)), count)
            End If

            If ListBox2.Items.Item(9 * m + 7) = "" Then
                ListBox2.Items.Item(9 * m + 7) = ListBox2.Items.Item(9 * m + 7)
            ElseIf ListBox2.Items.Item(9 * m + 7) = 0 Then
                ListBox2.Items.Item(9 * m + 7) = 0
            ElseIf Val(ListBox2.Items.Item(9 * m + 7)) <> 0 Then
                ListBox2.Items.Item(9 * m + 7) = Format(Val(ListBox2.Items.Item(9 * m + 7)), count)
            End If

            If ListBox2.Items.Item(9 * m + 8) = "" Then
                ListBox2.Items.Item(9 * m + 8) = ListBox2.Items.Item(9 * m + 8)
            ElseIf ListBox2.Items.Item(9 * m + 8) = 0 Then
                ListBox2.Items.Item(9 * m + 8) = 0
            ElseIf Val(ListBox2.Items.Item(9 * m + 8)) <> 0 Then
                ListBox2.Items.Item(9 * m + 8) = Format(Val(ListBox2.Items.Item(9 * m + 8)), count)
            End If

            ' Passes tname, then the credit account and its eight amounts, then the debit account
            ' and its eight amounts. When one side has been padded, its account and amounts arrive
            ' as blank strings.
            insert_record3(tname, ListBox1.Items.Item(9 * m), ListBox1.Items.Item(9 * m + 1), ListBox1.Items.Item(9 * m + 2),
ListBox1.Items.Item(9 * m + 3), ListBox1.Items.Item(9 * m + 4), ListBox1.Items.Item(9 * m + 5), ListBox1.Items.Item(9 * m + 6),
ListBox1.Items.Item(9 * m + 7), ListBox1.Items.Item(9 * m + 8), ListBox2.Items.Item(9 * m), ListBox2.Items.Item(9 * m + 1), ListBox2.Items.Item(9 * m + 2),
ListBox2.Items.Item(9 * m + 3), ListBox2.Items.Item(9 * m + 4), ListBox2.Items.Item(9 * m + 5), ListBox2.Items.Item(9 * m + 6),
ListBox2.Items.Item(9 * m + 7), ListBox2.Items.Item(9 * m + 8))

        Next
        ' These calls run only after every block has been passed to insert_record3. This keeps the
        ' source tables available for the whole merge.
        delet_record("tdebt")
        delet_record("tcredit")


    End Sub
    ''' <summary>
    ''' Sums the debt and credit columns of the ledger table named by pri over the current date
    ''' range. If names is not empty, it records the totals under names. For one particular table it
    ''' also adds an opening-stock row.
    ''' </summary>
    Sub fra(names As String, pri As String)
        Try

            Dim dst As New DataSet

            Dim price As String = pri
            ' pri is passed through Modify_table three times before it is used as a table name.
            ' The unchanged pri is what later goes into insert_record4.
            price = Modify_table(price)
            price = Modify_table(price)
            price = Modify_table(price)

            Dim sqla_all3 As String

            ' When strtdate is on or before ffdate, only the upper bound is applied, so the sum
            ' covers everything up to enddate. Otherwise both bounds apply.
            If strtdate <= ffdate Then
                ' A table name cannot be a query parameter, so it is concatenated into the SQL.
                ' The two dates are passed as parameters.
                sqla_all3 = "select * from " & price & " where dedate <= @enddate"
            Else
                sqla_all3 = "select * from " & price & " where dedate >= @strtdate and dedate <= @enddate"
            End If
            Dim da5 As SqlClient.SqlDataAdapter
            da5 = New SqlClient.SqlDataAdapter(sqla_all3, CSUD)
            ' If() turns a date field that was never set into an empty string instead of Nothing.
            ' Both parameters are added whichever query text was chosen.
            da5.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            da5.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            dst = New DataSet
            da5.Fill(dst)
            Dim data_row3_all As DataRow
            Dim coun_all1 As Integer = dst.Tables(0).Rows.Count - 1

            bal = 0
            cre = 0
            deb = 0

            For idx = 0 To coun_all1
                data_row3_all = dst.Tables(0).Rows(idx)
                ' Val reads the leading numeric part of each value, and text with no digits counts
                ' as 0. For example, rows with debt 100 and 50 and credit 40 give deb=150 and
                ' cre=40.
                deb += Val(data_row3_all.Item("debt"))
                cre += Val(data_row3_all.Item("credit"))
            Next

            ' Continuing the example, bal becomes 150 - 40 = 110.
            bal = deb - cre

            ' Formatting with countn and converting back rounds bal to the precision that format
            ' string shows.
            bal = CDbl(bal.ToString(countn))


            ' With no name, fra only computes the totals into deb, cre and bal and writes nothing.
            If names = "" Then
                Exit Sub
            End If

            Dim nam As String = Modify_table(names)
            nam = Modify_table(nam)
            nam = Modify_table(nam)

            ' The entry carries the totals, the unchanged pri as its description, enddate and
            ' orderz. The remaining arguments are fixed placeholders of zeros, spaces and empty
            ' strings.
            insert_record4(nam, deb, cre, pri, " ", enddate, 0, " ", " ", 0, orderz, 0, 0, 0, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            ' The opening-stock row is added only for the table equal to bas584, and only when the
            ' range starts after ffdate. In that case the earlier balance is not already inside
            ' the sum.
            If bas584 = pri Then
                If strtdate > ffdate Then
                    mdraw3()
                    ' The value of price_i153 is read right after mdraw3 runs and goes in as the
                    ' debit amount. Its label is the fixed Arabic text followed by strtdate.
                    insert_record4(nam, price_i153, 0, "بضاعة أول مدة " & strtdate, " ", enddate, 0, " ", " ", 0, orderz, 0, 0, 0, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            End If
        Catch ex As Exception
            ' Any failure ends fra with a message box. Because deb and cre were reset first, they
            ' may then hold partial sums.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2052")
        End Try
    End Sub

End Class
