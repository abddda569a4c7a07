''' <summary>
''' Lets the user find an active product in drarador025 and then shows its prices and per-store
''' quantities. Typing in TextBox1 runs a contains-search and lists matches in the pop-up ListView2.
''' Double-clicking a match copies its code back into TextBox1 and its second column into Label4.
''' Enter or ButtonX1 parses the code and calls infooo1, which fills ListView4 with five prices from
''' drarador023 and ListView1 with quantities from treetable1, scaled by a per-product factor. The
''' class-level adapters, datasets and rows are overwritten by each query, and tgbn remembers the
''' last code shown so that a repeated request can be skipped.
''' </summary>
Public Class Form29
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Each numeric suffix groups one adapter, dataset, row, SQL string and last-index counter.
    ''' Suffix 2 serves the search lists and suffix 1 the product lookup. Suffix 34 is reused for
    ''' three queries in turn inside infooo1, so each query replaces the previous one's data.
    ''' </summary>
    Dim data_adapter34 As SqlClient.SqlDataAdapter
    Dim data_adapter5 As SqlClient.SqlDataAdapter
    Dim data_adapter4 As SqlClient.SqlDataAdapter
    Dim data_adapter3 As SqlClient.SqlDataAdapter
    Dim data_adapter2 As SqlClient.SqlDataAdapter
    Dim data_adapter1 As SqlClient.SqlDataAdapter

    Dim data_set34 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet

    Dim data_row34 As DataRow
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow

    Dim strSQL34 As String
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    Dim kk34 As Integer
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    Dim item As ListViewItem
    ''' <summary>
    ''' Holds the code most recently passed to infooo1, or -1 when none has been shown or the last
    ''' attempt failed.
    ''' </summary>
    Dim tgbn As Integer = -1
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Escape hides the pop-up and empties the text. Emptying the text also fires TextChanged,
        ' which takes its own early exit for empty input.
        If e.KeyChar = Chr(27) Then
            ListView2.Visible = False
            TextBox1.Text = ""
        End If
        ' Enter runs the same parse-and-lookup path as the button, so keyboard and mouse give
        ' identical results.
        If e.KeyChar = Chr(13) Then
            ButtonX1_Click(sender, e)
        End If

    End Sub
    ''' <summary>
    ''' Runs a fresh database query on every change to the text, including changes made in code such
    ''' as the one in ListView2_DoubleClick.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            ListView2.Items.Clear()
            Dim mstrname As String
            mstrname = TextBox1.Text.Trim
            ' Empty or whitespace-only input hides the list without querying. Because the list was
            ' cleared first, nothing stale remains.
            If mstrname = "" Then
                ListView2.Visible = False
                Exit Sub
            End If

            ' AND binds tighter than OR, so this reads as (taa01 matches AND active) OR (taa02
            ' matches AND active). Either column can match, but only rows with taa440 = '1' are
            ' returned.
            strSQL2 = "select * from drarador025 where taa01 like @name and taa440 ='1' or taa02 like @name and taa440 ='1'"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            ' The search text is passed as a parameter wrapped in wildcards, giving a contains
            ' match. For example, "12" finds "312" and "1200".
            data_adapter2.SelectCommand.Parameters.AddWithValue("@name", "%" & mstrname & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' This holds the last row index, so an empty result gives -1 and the list is hidden.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView2.Visible = False
            ElseIf kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ' Column 0 gets taa01 and the subitem gets taa02. ListView2_DoubleClick reads
                    ' these two positions back as the code and the second label text.
                    item = ListView2.Items.Add(data_row2("taa01"))
                    item.SubItems.Add(data_row2("taa02"))

                Next
                ListView2.Visible = True
                ListView2.BringToFront()
            End If

            ' Colours rows alternately, starting with LemonChiffon for the first row, then White,
            ' and so on.
            Dim ygreen As Integer = 1
            ' Errors while colouring are swallowed, so they never raise the A4284 message box.
            Try
                For g = 0 To ListView2.Items.Count - 1
                    If ygreen = 1 Then
                        ListView2.Items(g).BackColor = Color.LemonChiffon
                        ygreen = 2
                    ElseIf ygreen = 2 Then
                        ListView2.Items(g).BackColor = Color.White
                        ygreen = 1
                    End If
                Next
                ygreen = 1
            Catch ex As Exception
            End Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4284")
        End Try
    End Sub

    Private Sub Form29_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        Try
            ListView2.Items.Clear()
            Dim mstrname As String
            mstrname = TextBox1.Text.Trim
            ' The list is filled only when the text box is non-empty, although the text itself
            ' does not filter this query.
            If mstrname = "" Then
                ListView2.Visible = False
                Exit Sub
            End If


            ' Returns every active row with no filter, so the list can be long.
            strSQL2 = "select * from drarador025 where taa440 ='1'"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView2.Visible = False
            ElseIf kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)

                    ' Reads the columns mnumber and mname rather than taa01 and taa02. If the
                    ' result has no such column, the indexer throws and the outer Catch shows
                    ' message A4285.
                    item = ListView2.Items.Add(data_row2("mnumber"))
                    item.SubItems.Add(data_row2("mname"))
                Next
                ListView2.Visible = True
                ListView2.BringToFront()
            End If

            Dim ygreen As Integer = 1
            Try
                For g = 0 To ListView2.Items.Count - 1
                    If ygreen = 1 Then
                        ListView2.Items(g).BackColor = Color.LemonChiffon
                        ygreen = 2
                    ElseIf ygreen = 2 Then
                        ListView2.Items(g).BackColor = Color.White
                        ygreen = 1
                    End If
                Next
                ygreen = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4285")
        End Try


    End Sub
    ''' <summary>
    ''' Shows the details for one product code. It clears both result lists, requires exactly one
    ''' active drarador025 row for the code, then loads the quantity row, the price row and the
    ''' store list. Any exception resets tgbn so that the same code can be requested again.
    ''' </summary>
    Sub infooo1(t1 As Integer)
        Try
            ' A call with the same positive code as the previous one returns before clearing
            ' anything, so the lists keep their current contents. For example, infooo1(7) twice
            ' queries once. infooo1(0) twice queries both times, because the tgbn > 0 test fails.
            ' tgbn is updated before any query, which is why the Catch block must reset it.
            If tgbn = -1 Then
                tgbn = t1
            Else
                If tgbn = t1 And tgbn > 0 Then
                    Return
                End If
                tgbn = t1
            End If

            Dim tttqwe34, tttqwe41, tttqwe42, tttqwe43, tttqwe44, tttqwe45, tttqwe46, tttqwe47, tttqwe48, tttqwe49, tttqwe50, tttqwe51, tttqwe52, tttqwe53, tttqwe54, tttqwe55 As Decimal
            Dim price1, price2, price3, price4, price5 As Decimal

            Dim tt55 As String

            ListView1.Items.Clear()
            ListView4.Items.Clear()

            ' Coming from an Integer, the text is digits with an optional leading minus sign, and
            ' that text is placed directly into the SQL below.
            Dim mstrl As String = CStr(t1)

            If mstrl <> Nothing Or mstrl <> "" Then
                ' Matches the code exactly and only among active rows.
                strSQL1 = "select * from drarador025 where taa01 ='" & mstrl & "'" & " and taa440 ='1'"

                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)

                kk1 = data_set1.Tables(0).Rows.Count - 1

                ' Continues only when exactly one row matches. No match, or duplicate codes, leave
                ' both lists empty with no message.
                If kk1 = 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    strSQL34 = "select * from treetable1 where mcom = @mcom"
                    data_adapter34 = New SqlClient.SqlDataAdapter(strSQL34, CSUD)
                    ' Quantities are looked up through the product's taa05 value, not through its
                    ' code.
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", data_row1("taa05").ToString())
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1

                    Dim A1, A2, a3, A4, A5, A6, A7, A8, A9, A10, A11, A12, A13, A14, A15, A16 As Decimal

                    If kk34 >= 0 Then
                        ' When several treetable1 rows share the value, the last one returned is
                        ' used.
                        data_row34 = data_set34.Tables(0).Rows(kk34)

                        ' CDec throws on a null database value. The Catch block then shows the
                        ' message and resets tgbn.
                        tttqwe34 = CDec(data_row34("trem34"))
                        tttqwe41 = CDec(data_row34("trem41"))
                        tttqwe42 = CDec(data_row34("trem42"))
                        tttqwe43 = CDec(data_row34("trem43"))
                        tttqwe44 = CDec(data_row34("trem44"))
                        tttqwe45 = CDec(data_row34("trem45"))
                        tttqwe46 = CDec(data_row34("trem46"))
                        tttqwe47 = CDec(data_row34("trem47"))
                        tttqwe48 = CDec(data_row34("trem48"))
                        tttqwe49 = CDec(data_row34("trem49"))
                        tttqwe50 = CDec(data_row34("trem50"))
                        tttqwe51 = CDec(data_row34("trem51"))
                        tttqwe52 = CDec(data_row34("trem52"))
                        tttqwe53 = CDec(data_row34("trem53"))
                        tttqwe54 = CDec(data_row34("trem54"))
                        tttqwe55 = CDec(data_row34("trem55"))
                    Else
                        ' When no treetable1 row exists, the tttqwe values stay 0, so none of the
                        ' scaling blocks below run and every quantity stays 0.
                        A1 = 0
                        A2 = 0
                        a3 = 0
                        A4 = 0
                        A5 = 0
                        A6 = 0
                        A7 = 0
                        A8 = 0
                        A9 = 0
                        A10 = 0
                        A11 = 0
                        A12 = 0
                        A13 = 0
                        A14 = 0
                        A15 = 0
                        A16 = 0
                    End If
                    strSQL34 = "select * from drarador023 where taa01 ='" & mstrl & "' "
                    data_adapter34 = New SqlClient.SqlDataAdapter(strSQL34, CSUD)
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1
                    ' Prices are read only when exactly one drarador023 row exists. Otherwise all
                    ' five show as 0.
                    If kk34 = 0 Then
                        data_row34 = data_set34.Tables(0).Rows(kk34)

                        ' The columns map in reverse order: taa10 fills the first ListView4 row
                        ' and taa6 the last.
                        price1 = CDec(data_row34("taa10"))
                        price2 = CDec(data_row34("taa9"))
                        price3 = CDec(data_row34("taa8"))
                        price4 = CDec(data_row34("taa7"))
                        price5 = CDec(data_row34("taa6"))
                    Else
                        price1 = 0
                        price2 = 0
                        price3 = 0
                        price4 = 0
                        price5 = 0
                    End If

                    ' These five price rows are always added, in fixed order, even when every
                    ' price is 0.
                    item = ListView4.Items.Add("المستهلك")
                    item.SubItems.Add(price1)

                    item = ListView4.Items.Add("تصدير")
                    item.SubItems.Add(price2)

                    item = ListView4.Items.Add("موزع")
                    item.SubItems.Add(price3)

                    item = ListView4.Items.Add("1/2جملة")
                    item.SubItems.Add(price4)

                    item = ListView4.Items.Add("جملة")
                    item.SubItems.Add(price5)

                    Dim xcv As Decimal
                    ' For these five taa03 values the factor is taa07 when it is positive, and 1
                    ' otherwise. Every other taa03 value gives a factor of 1.
                    If data_row1("taa03") = "معدنية 2.5" Or data_row1("taa03") = "معدنية 5" Or data_row1("taa03") = "خشب 5" Or data_row1("taa03") = "عامودية" Or data_row1("taa03") = "ابواب" Then
                        If data_row1("taa07") > 0 Then
                            xcv = data_row1("taa07")
                        Else
                            xcv = 1
                        End If
                    ElseIf data_row1("taa03") = "الرول" Then
                        xcv = 1
                    Else
                        xcv = 1
                    End If

                    ' Only positive source values are scaled, so zero or negative quantities stay
                    ' 0 and are hidden later. The sixteen blocks pair trem34 with A1 and then
                    ' trem41 through trem55 with A2 through A16.
                    If tttqwe34 > 0 Then
                        ' Dividing by (1 / xcv) is the same as multiplying by xcv. For example, 10
                        ' with xcv = 2.5 gives 10 / 0.4 = 25.
                        A1 = CDec(tttqwe34) / (1 / xcv)
                        ' Format returns text in the countn pattern, which is converted back to
                        ' Decimal on assignment. This rounds the stored value to that pattern.
                        A1 = Format(A1, countn)
                    End If
                    If tttqwe41 > 0 Then
                        A2 = CDec(tttqwe41) / (1 / xcv)
                        A2 = Format(A2, countn)
                    End If
                    If tttqwe42 > 0 Then
                        a3 = CDec(tttqwe42) / (1 / xcv)
                        a3 = Format(a3, countn)
                    End If
                    If tttqwe43 > 0 Then
                        A4 = CDec(tttqwe43) / (1 / xcv)
                        A4 = Format(A4, countn)
                    End If
                    If tttqwe44 > 0 Then
                        A5 = CDec(tttqwe44) / (1 / xcv)
                        A5 = Format(A5, countn)
                    End If
                    If tttqwe45 > 0 Then
                        A6 = CDec(tttqwe45) / (1 / xcv)
                        A6 = Format(A6, countn)
                    End If
                    If tttqwe46 > 0 Then
                        A7 = CDec(tttqwe46) / (1 / xcv)
                        A7 = Format(A7, countn)
                    End If
                    If tttqwe47 > 0 Then
                        A8 = CDec(tttqwe47) / (1 / xcv)
                        A8 = Format(A8, countn)
                    End If
                    If tttqwe48 > 0 Then
                        A9 = CDec(tttqwe48) / (1 / xcv)
                        A9 = Format(A9, countn)
                    End If
                    If tttqwe49 > 0 Then
                        A10 = CDec(tttqwe49) / (1 / xcv)
                        A10 = Format(A10, countn)
                    End If
                    If tttqwe50 > 0 Then
                        A11 = CDec(tttqwe50) / (1 / xcv)
                        A11 = Format(A11, countn)
                    End If
                    If tttqwe51 > 0 Then
                        A12 = CDec(tttqwe51) / (1 / xcv)
                        A12 = Format(A12, countn)
                    End If
                    If tttqwe52 > 0 Then
                        A13 = CDec(tttqwe52) / (1 / xcv)
                        A13 = Format(A13, countn)
                    End If
                    If tttqwe53 > 0 Then
                        A14 = CDec(tttqwe53) / (1 / xcv)
                        A14 = Format(A14, countn)
                    End If
                    If tttqwe54 > 0 Then
                        A15 = CDec(tttqwe54) / (1 / xcv)
                        A15 = Format(A15, countn)
                    End If
                    If tttqwe55 > 0 Then
                        A16 = CDec(tttqwe55) / (1 / xcv)
                        A16 = Format(A16, countn)
                    End If

                    ' The position of each store in snumber order picks its quantity slot. Row 0
                    ' is also the point where the A1 line is written, so an empty stores1 table
                    ' shows no quantities at all. Inserting or renumbering stores shifts which
                    ' quantity each store name gets. Stores past position 14 are never shown.
                    strSQL34 = "select * from stores1 order by snumber asc"
                    data_adapter34 = New SqlClient.SqlDataAdapter(strSQL34, CSUD)
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1
                    ' The store at position k receives quantity A(k+2). For example, the fourth
                    ' store, at k = 3, shows A5.
                    For k = 0 To kk34
                        data_row34 = data_set34.Tables(0).Rows(k)
                        tt55 = CStr(data_row34("sname"))
                        If k = 0 Then
                            item = ListView1.Items.Add("م الكمية")
                            ' The first line, with the A1 quantity and a unit suffix, is added
                            ' whenever at least one store exists, even when A1 is 0.
                            item.SubItems.Add(CStr(A1) & "م2")


                            ' A store line is added only when its quantity is positive. Stores
                            ' with nothing to show are left out.
                            If A2 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(A2) & "م2")
                            End If
                        ElseIf k = 1 Then
                            If a3 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(a3) & "م2")
                            End If
                        ElseIf k = 2 Then
                            If A4 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(A4) & "م2")
                            End If
                        ElseIf k = 3 Then
                            If A5 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(A5) & "م2")
                            End If
                        ElseIf k = 4 Then
                            If A6 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(A6) & "م2")
                            End If
                        ElseIf k = 5 Then
                            If A7 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(A7) & "م2")
                            End If
                        ElseIf k = 6 Then
                            If A8 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(A8) & "م2")
                            End If
                        ElseIf k = 7 Then
                            If A9 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(A9) & "م2")
                            End If
                        ElseIf k = 8 Then
                            If A10 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(A10) & "م2")
                            End If
                        ElseIf k = 9 Then
                            If A11 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(A11) & "م2")
                            End If
                        ElseIf k = 10 Then
                            If A12 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(A12) & "م2")
                            End If
                        ElseIf k = 11 Then
                            If A13 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(A13) & "م2")
                            End If
                        ElseIf k = 12 Then
                            If A14 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(A14) & "م2")
                            End If
                        ElseIf k = 13 Then
                            If A15 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(A15) & "م2")
                            End If
                        ElseIf k = 14 Then
                            If A16 > 0 Then
                                item = ListView1.Items.Add(tt55)
                                item.SubItems.Add(CStr(A16) & "م2")
                            End If
                        End If
                    Next

                End If
            End If


        Catch ex As Exception
            ' Clearing tgbn ensures the next request for the same code runs again instead of being
            ' skipped.
            tgbn = -1
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try


    End Sub
    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick

        Try
            Dim mcode, mstore As String
            ' When several items are selected, the last one wins. When none is selected, both
            ' strings stay Nothing, and the text box and label are emptied.
            For Each itm As ListViewItem In ListView2.SelectedItems
                mcode = itm.SubItems(0).Text.Trim
                mstore = itm.SubItems(1).Text.Trim
            Next

            ' Setting the text fires TextChanged, which re-runs the search and may show ListView2
            ' again. That is why hiding the list comes after this line. The product details are
            ' not loaded here, so Enter or ButtonX1 is still needed.
            TextBox1.Text = mcode
            Label4.Text = mstore

            ListView2.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4252")
        End Try

    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ' The text is converted to Integer on the way in. Non-numeric text is ignored and
        ' infooo1 does not run. Leading zeros are lost, so "007" queries code '7'.
        Dim mcode As Integer
        If Integer.TryParse(TextBox1.Text.Trim, mcode) Then
            infooo1(mcode)
        End If

    End Sub
End Class
