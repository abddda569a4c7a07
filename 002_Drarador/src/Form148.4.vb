' Looks up item details, picks a stock location, reads the last bill number and drives a
' data-entry screen with pick lists. treet, treet1, treet3 and treet4 do not return anything: they
' write to the shared fields nnu, nna and mmu, so callers read those fields after the call. jjrad
' walks the current user's places in order and returns the first one whose running balance of item
' t1 covers a quantity. TextBox1 and TextBox2 each pair with a pick list (ListBox11, ListBox2)
' that is filled from treetable; ListBox6 writes a chosen value back into the current row of
' DataGridView3. Adapters, data sets, row counters and the last row read are all shared fields, so
' each method replaces what the one before it left there.
Imports System.Data.SqlClient

Partial Public Class Form148
    Inherits Form

    ''' <summary>
    ''' Maps mmmna through drarador025 (taa04 to taa05), then treetable1 (mcom), into nnu, nna and
    ''' mmu. A Nothing argument is sent as an empty string.
    ''' </summary>
    Public Sub treet(ByVal mmmna As String)
        Try
            Dim mmmna35 As String

            query35 = "select * from drarador025 where taa04 = @taa04"
            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            data_adapter35.SelectCommand.Parameters.AddWithValue("@taa04", If(mmmna, ""))
            data_set35 = New DataSet
            data_adapter35.Fill(data_set35)
            ' kk35 holds the last row index, so it is -1 when nothing matched and 0 for a single
            ' row.
            kk35 = data_set35.Tables(0).Rows.Count - 1
            If kk35 >= 0 Then
                ' Only the first drarador025 row is used, whereas the treetable1 step below takes
                ' the last matching row.
                data_row35 = data_set35.Tables(0).Rows(0)

                ' The taa05 value of the mapping row becomes the mcom key for the second lookup.
                mmmna35 = data_row35.Item("taa05")

                query34 = "select * from treetable1 where mcom = @mcom"
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", mmmna35)
                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                kk34 = data_set34.Tables(0).Rows.Count - 1
                ' If the mapped key has no treetable1 row, nnu, nna and mmu keep whatever an
                ' earlier call left in them.
                If kk34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(kk34)
                    nnu = data_row34.Item("mnumber")
                    nna = data_row34.Item("mname")
                    mmu = data_row34.Item("unite1")
                End If
            Else

                ' With no mapping row, nnu and nna are cleared but mmu keeps its previous value.
                nnu = ""
                nna = ""
                mmmna35 = ""
            End If

        Catch ex As Exception
            ' The exception is shown and then swallowed, so the fields may be partly assigned when
            ' a read fails midway.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3205")
        End Try
    End Sub
    ''' <summary>
    ''' Skips the drarador025 mapping and uses mmmna directly as the treetable1 mcom key.
    ''' </summary>
    Public Sub treet1(ByVal mmmna As String)
        Try

            query34 = "select * from treetable1 where mcom = @mcom"
            data_adapter34 = New SqlDataAdapter(query34, CSUD)
            data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(mmmna, ""))
            data_set34 = New DataSet
            data_adapter34.Fill(data_set34)
            kk34 = data_set34.Tables(0).Rows.Count - 1
            If kk34 >= 0 Then
                ' The last matching row wins. For example, three rows with the same mcom give kk34
                ' = 2, and the third row is read.
                data_row34 = data_set34.Tables(0).Rows(kk34)
                nnu = data_row34.Item("mnumber")
                nna = data_row34.Item("mname")
                mmu = data_row34.Item("unite1")
            Else

                ' mmu is not cleared here, so a miss leaves the unit from the previous lookup.
                nnu = ""
                nna = ""

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3217")
        End Try
    End Sub
    ''' <summary>
    ''' Performs the same two-step mapping as treet, taa04 to taa05 and then treetable1, with the
    ''' same partial clearing on a miss.
    ''' </summary>
    Public Sub treet3(ByVal mmmna As String)
        Try
            Dim mmmna35 As String

            query35 = "select * from drarador025 where taa04 = @taa04"
            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            data_adapter35.SelectCommand.Parameters.AddWithValue("@taa04", If(mmmna, ""))
            data_set35 = New DataSet
            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1
            If kk35 >= 0 Then
                data_row35 = data_set35.Tables(0).Rows(0)

                mmmna35 = data_row35.Item("taa05")

                query34 = "select * from treetable1 where mcom = @mcom"
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", mmmna35)
                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                kk34 = data_set34.Tables(0).Rows.Count - 1
                If kk34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(kk34)
                    nnu = data_row34.Item("mnumber")
                    nna = data_row34.Item("mname")
                    mmu = data_row34.Item("unite1")
                End If
            Else

                nnu = ""
                nna = ""
                mmmna35 = ""
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3205")
        End Try
    End Sub
    ''' <summary>
    ''' Direct treetable1 lookup like treet1, but a miss clears all three output fields, mmu
    ''' included.
    ''' </summary>
    Public Sub treet4(ByVal mmmna As String)
        Try

            query34 = "select * from treetable1 where mcom = @mcom"
            data_adapter34 = New SqlDataAdapter(query34, CSUD)
            data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(mmmna, ""))
            data_set34 = New DataSet
            data_adapter34.Fill(data_set34)
            kk34 = data_set34.Tables(0).Rows.Count - 1
            If kk34 >= 0 Then
                data_row34 = data_set34.Tables(0).Rows(kk34)
                nnu = data_row34.Item("mnumber")
                nna = data_row34.Item("mname")
                mmu = data_row34.Item("unite1")
            Else
                nnu = ""
                nna = ""
                mmu = ""
                mmmna = ""

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3205")
        End Try
    End Sub
    ''' <summary>
    ''' The function has no declared return type, so it returns Object. The caller gets the bshow5
    ''' text of the last bshow3 row matching both keys, or Nothing when no row matches or an error
    ''' is caught.
    ''' </summary>
    Public Function jjrad1(ByVal t1 As String, ByVal t2 As String)
        Try

            strSQL6 = "select * from bshow3 where bshow1 = @bshow1 and bshow4 = @bshow4 order by bshow1 "
            data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
            data_adapter6.SelectCommand.Parameters.AddWithValue("@bshow1", If(t1, ""))
            data_adapter6.SelectCommand.Parameters.AddWithValue("@bshow4", If(t2, ""))
            data_set6 = New DataSet
            data_adapter6.Fill(data_set6)
            kk6 = data_set6.Tables(0).Rows.Count - 1
            If kk6 >= 0 Then
                data_row6 = data_set6.Tables(0).Rows(kk6)
                ' CStr turns the cell into text; the value comes from the last row that the fill
                ' returned.
                Return CStr(data_row6.Item("bshow5"))

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3216")
        End Try
    End Function
    ''' <summary>
    ''' Returns the first place, in bshow2 order, where the stock balance of item t1 is at least t2.
    ''' If no place qualifies it returns a fixed message instead; if an error is caught it returns
    ''' Nothing.
    ''' </summary>
    Public Function jjrad(ByVal t1 As String, ByVal t2 As Decimal)
        Try
            Dim ctban As String
            Dim mxcc As String
            Dim cc3 As Decimal

            strSQL5 = "select * from bshow4 where bshow1 = @bshow1 order by bshow2 "
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            ' The candidate places are the bshow4 rows of the shared user_name, not rows filtered
            ' by the item.
            data_adapter5.SelectCommand.Parameters.AddWithValue("@bshow1", If(user_name, ""))
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            For i1 As Integer = 0 To kk5
                data_row5 = data_set5.Tables(0).Rows(i1)
                ctban = data_row5.Item("bshow2")
                ' Get_t(t1, 1) supplies the name of the table that holds the item's movements.
                mxcc = Get_t(t1, 1)
                ' A table name cannot be passed as a parameter, so it is spliced into the text
                ' while the place value stays parameterised.
                query3 = "select * from " & mxcc & " where place = @place"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@place", ctban)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' The balance restarts at zero for each place, so balances never carry over
                ' between places.
                cc3 = 0
                If kk3 < 0 Then cc3 = 0
                For i As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    ' Val reads the leading number in each cell. For example, rows with (a_in 10,
                    ' a_out 0) and (a_in 0, a_out 4) give cc3 = 6.
                    cc3 = cc3 + Val(data_row3.Item("a_in")) - Val(data_row3.Item("a_out"))
                Next i
                ' Equality counts as enough. With cc3 = 6, a request of 6 returns this place,
                ' while a request of 7 moves on to the next place.
                If t2 <= cc3 Then
                    Return ctban
                End If
            Next i1
            ' Reached when the user has no places or no place holds enough; the caller receives
            ' this fixed text instead of a place.
            ctban = "غير متوفر الكمية"
            Return ctban

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3216")
        End Try
    End Function
    Sub asrs(ByVal w1 As Decimal, ByVal n1 As String, ByVal w2 As Decimal, ByVal n2 As String, ByVal w3 As Decimal, ByVal n3 As String, ByVal w4 As Decimal, ByVal n4 As String, ByVal w5 As Decimal, ByVal n5 As String, ByVal wx As Decimal, ByVal ad As Integer)

    End Sub
    ''' <summary>
    ''' Sets new_number to the bill901 of the last row after sorting, which is the highest value, or
    ''' to 0 when the table is empty.
    ''' </summary>
    Private Sub get_number(ByVal table_name As String)
        Try


            ' The table name is concatenated into the query text. The whole table is read just to
            ' reach its final row.
            strSQL1 = "select * from " & table_name & " order by bill901"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count() - 1


            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                new_number = data_row1.Item("bill901")

            Else

                new_number = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2004")
        End Try

    End Sub

    ''' <summary>
    ''' Resets the screen for a new entry: it clears the grid, restores defaults and sets the
    ''' toolbar buttons back to their starting states.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Call cler_datagrid()

            ' A stored default of "0" means no default. For example, bas33 = "0" leaves TextBox1
            ' blank, while any other value is shown as is.
            If bas33 = "0" Then
                TextBox1.Text = ("")
            Else
                TextBox1.Text = (bas33)
            End If

            If bas34 = "0" Then
                TextBox2.Text = ("")
            Else
                TextBox2.Text = (bas34)
            End If

            If bas35 = "0" Then
                ComboBox1.Text = ("")
            Else
                ComboBox1.Text = (bas35)
            End If

            If bas36 = "0" Then
                ComboBox2.Text = ("")
            Else
                ComboBox2.Text = (bas36)
            End If

            TextBox3.Text = ("")
            TextBox11.Text = ("")
            TextBox12.Text = ("")
            ' The status label goes back to its fixed starting text.
            ToolStripLabel6.Text = ("غير مصنعة")
            Label34.Text = ("")
            DateTimePicker1.Value = Now
            ToolStripLabel3.Text = (user_name)
            ' The totals labels are reset to zero so that no figures from the previous entry
            ' remain on screen.
            Label15.Text = 0
            Label22.Text = 0
            Label13.Text = 0
            Label46.Text = 0
            Label12.Text = 0
            Label10.Text = 0
            Label16.Text = 0
            Label17.Text = 0

            DomainUpDown1.Text = 1

            ' Buttons 6 and 7 are enabled and 8 and 9 are disabled, which is the state expected
            ' before anything is saved.
            ToolStripButton6.Enabled = True

            ToolStripButton7.Enabled = True
            ToolStripButton8.Enabled = False
            ToolStripButton9.Enabled = False
            ToolStripLabel5.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1999")
        End Try

    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter runs the same search as leaving the box. Escape hides the list and empties the text.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox1_Leave(sender, e)

        End If

        If e.KeyChar = ChrW(Keys.Escape) Then

            If ListBox11.Visible = True Then
                ListBox11.Visible = False
            ElseIf ListBox11.Visible = True Then
                ListBox11.Visible = False
            End If
            ' Emptying the text fires TextChanged, which hides ListBox11 when the text is blank.
            TextBox1.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Searches treetable for acom values containing the typed text, limited to aend '3' and cchek
    ''' 0. No match returns focus with the text selected, one match replaces the text with the full
    ''' code, and several matches fill ListBox11 and move focus into it.
    ''' </summary>
    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        Try

            Dim loadcc4 As String


            loadcc4 = TextBox1.Text.Trim
            ListBox11.Items.Clear()
            ' The search is skipped only when the text is empty and the list is hidden. An empty
            ' text with the list showing searches "%%", which lists every qualifying code.
            If loadcc4 = "" And ListBox11.Visible = False Then Exit Sub
            strSQL1 = "select * from treetable where acom like @acom AND aend = '3' AND cchek = 0  order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", "%" & loadcc4 & "%")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                ListBox11.Visible = False
                TextBox1.Select()
                TextBox1.Focus()
                TextBox1.SelectAll()
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)

                ' Writing the full code fires TextChanged, and its exact-match query then stops
                ' early when that code is unique.
                TextBox1.Text = data_row1.Item("acom")
                ListBox11.Visible = False
            ElseIf kk1 > 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)

                    ListBox11.Items.Add(data_row1.Item("acom"))
                Next
                ' Focus moves into the list, and its Enter handler then selects the first item.
                ListBox11.Visible = True
                ListBox11.BringToFront()
                ListBox11.Select()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2006")
        End Try

    End Sub

    ''' <summary>
    ''' Runs on every keystroke. A code that matches exactly once stops here; otherwise ListBox11 is
    ''' refilled with codes containing the text.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim loadcc4 As String
            loadcc4 = TextBox1.Text.Trim
            ListBox11.Items.Clear()
            If loadcc4 <> "" Then

                ' AND binds tighter than OR, so this query matches the exact acom with aend '3'
                ' and a cchek of either 0 or 1.
                strSQL1 = "select * from treetable where acom = @acom AND aend = '3' AND cchek = 0 OR acom = @acom AND aend = '3' AND cchek = 1 order by aname asc"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", loadcc4)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ' Only a single exact match stops the handler, and the list has already been
                ' emptied while its visibility is left unchanged. Zero or two or more exact
                ' matches fall through to the substring search.
                If kk1 = 0 Then
                    Exit Sub
                End If

                ' The substring search admits only cchek 0, which is narrower than the exact check
                ' above.
                strSQL1 = "select * from treetable where acom like @acom AND aend = '3' AND cchek = 0  order by aname asc"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", "%" & loadcc4 & "%")
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 < 0 Then

                    ' The caret is kept at the end so that typing can continue where it stopped.
                    TextBox1.Focus()
                    TextBox1.SelectionStart = TextBox1.Text.Length
                    TextBox1.SelectionLength = 0
                    ListBox11.Visible = False
                ElseIf kk1 = 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ListBox11.Items.Add(data_row1.Item("acom"))
                    ListBox11.Visible = True
                    ListBox11.BringToFront()
                ElseIf kk1 > 0 Then
                    For i = 0 To kk1
                        data_row1 = data_set1.Tables(0).Rows(i)
                        ListBox11.Items.Add(data_row1.Item("acom"))
                    Next
                    ListBox11.Visible = True
                    ListBox11.BringToFront()
                End If
            Else
                ListBox11.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2009")
        End Try

    End Sub

    ''' <summary>
    ''' Enter and Escape behave as they do for TextBox1, but act on TextBox2 and ListBox2.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox2_Leave(sender, e)

        End If

        If e.KeyChar = ChrW(Keys.Escape) Then

            If ListBox2.Visible = True Then
                ListBox2.Visible = False
            ElseIf ListBox2.Visible = True Then
                ListBox2.Visible = False
            End If
            TextBox2.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' The same substring search as TextBox1_Leave, with results going to TextBox2 or ListBox2.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Try

            Dim loadcc4 As String


            loadcc4 = TextBox2.Text.Trim
            ListBox2.Items.Clear()
            ' As with TextBox1, an empty text with the list visible searches "%%" and lists every
            ' qualifying code.
            If loadcc4 = "" And ListBox2.Visible = False Then Exit Sub
            strSQL1 = "select * from treetable where acom like @acom AND aend = '3' AND cchek = 0  order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", "%" & loadcc4 & "%")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                ListBox2.Visible = False
                TextBox2.Select()
                TextBox2.Focus()
                TextBox2.SelectAll()
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)

                TextBox2.Text = data_row1.Item("acom")
                ListBox2.Visible = False
            ElseIf kk1 > 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)

                    ListBox2.Items.Add(data_row1.Item("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Select()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2008")
        End Try
    End Sub

    ''' <summary>
    ''' Per-keystroke lookup for TextBox2: a single exact match stops early, otherwise ListBox2 is
    ''' filled with codes containing the text.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            Dim loadcc4 As String
            loadcc4 = TextBox2.Text.Trim
            ListBox2.Items.Clear()
            If loadcc4 <> "" Then

                strSQL1 = "select * from treetable where acom = @acom AND aend = '3' AND cchek = 0 OR acom = @acom AND aend = '3' AND cchek = 1 order by aname asc"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", loadcc4)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 = 0 Then
                    Exit Sub
                End If

                strSQL1 = "select * from treetable where acom like @acom AND aend = '3' AND cchek = 0  order by aname asc"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", "%" & loadcc4 & "%")
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 < 0 Then

                    TextBox2.Focus()
                    TextBox2.SelectionStart = TextBox2.Text.Length
                    TextBox2.SelectionLength = 0
                    ListBox2.Visible = False
                ElseIf kk1 = 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ListBox2.Items.Add(data_row1.Item("acom"))
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                ElseIf kk1 > 0 Then
                    For i = 0 To kk1
                        data_row1 = data_set1.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row1.Item("acom"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If
            Else
                ListBox2.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2007")
        End Try


    End Sub

    ''' <summary>
    ''' Enter accepts the highlighted code. Escape closes the list and returns to TextBox1 with its
    ''' text selected.
    ''' </summary>
    Private Sub ListBox11_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox11.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox11_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox11.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()

        End If
    End Sub
    ''' <summary>
    ''' The chosen code is copied into TextBox1, which fires TextChanged and re-runs its lookup on
    ''' the new text.
    ''' </summary>
    Private Sub ListBox11_DoubleClick(sender As Object, e As EventArgs) Handles ListBox11.DoubleClick
        TextBox1.Text = ListBox11.SelectedItem
        ListBox11.Visible = False

    End Sub

    ''' <summary>
    ''' Selecting the first item on entry lets a single Enter accept it straight away.
    ''' </summary>
    Private Sub ListBox11_Enter(sender As Object, e As EventArgs) Handles ListBox11.Enter
        If ListBox11.Items.Count >= 1 Then
            ListBox11.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter and Escape behave as they do for ListBox11, but go back to TextBox2.
    ''' </summary>
    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox2.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()

        End If
    End Sub
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        TextBox2.Text = ListBox2.SelectedItem
        ListBox2.Visible = False
    End Sub

    ''' <summary>
    ''' The first item is preselected so that Enter works immediately.
    ''' </summary>
    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter accepts the selected value. Escape hands off to Button9_Click.
    ''' </summary>
    Private Sub ListBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox6.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox6_DoubleClick(sender, e)

        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            Button9_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Writes the selected value into column 3 of the grid's current row, closes the picker group
    ''' and moves the current cell to column 4 of the same row.
    ''' </summary>
    Private Sub ListBox6_DoubleClick(sender As Object, e As EventArgs) Handles ListBox6.DoubleClick
        ' The row index is captured as text in uu3 and used as a row index below.
        uu3 = DataGridView3.CurrentRow.Index.ToString

        DataGridView3.Item(3, uu3).Value = ListBox6.SelectedItem
        TextBox7.Text = ""
        ListBox6.Items.Clear()
        GroupBox2.Visible = False
        DataGridView3.Enabled = True
        DataGridView3.Select()
        DataGridView3.Focus()
        ' Moving to column 4 places the user on the next cell of the row that was just filled.
        DataGridView3.CurrentCell = DataGridView3.Rows(uu3).Cells(4)

    End Sub

    ''' <summary>
    ''' When the list holds exactly one item, entering it accepts that item without any key press,
    ''' doing the same work as a double-click.
    ''' </summary>
    Private Sub ListBox6_Enter(sender As Object, e As EventArgs) Handles ListBox6.Enter
        uu3 = DataGridView3.CurrentRow.Index.ToString
        If ListBox6.Items.Count >= 1 Then
            ListBox6.SetSelected(0, True)
            If ListBox6.Items.Count = 1 Then
                ListBox6.SetSelected(0, True)


                DataGridView3.Item(3, uu3).Value = ListBox6.SelectedItem
                TextBox7.Text = ""
                ListBox6.Items.Clear()
                GroupBox2.Visible = False
                DataGridView3.Enabled = True
                DataGridView3.Focus()
                DataGridView3.Focus()
                ' The current cell moves to column 4 of the captured row, just as after a
                ' double-click.
                DataGridView3.CurrentCell = DataGridView3.Rows(uu3).Cells(4)
            End If
        End If
    End Sub

End Class
