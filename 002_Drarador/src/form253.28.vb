' Fills a stock list, a price list and a photo for the item in one DataGridView1 row of a Windows
' Forms form. Infooo takes a grid row index and returns early when the row, or the item and its
' unit, has not changed. Otherwise it clears ListView1 and ListView4 and looks the item up in
' treetable1 by any of three number columns. It then lists the total and each store's stock by the
' store's position in the stores1 order, picks prices by matching the grid unit against three unit
' columns, and loads a photo from lib_ph or a default image file. Form-level state steers each
' step: tgbn and the lode_infoo fields as guards, close_lan, reselp, the bas30x flags, ComboBox2
' and pp1, and any exception clears the guards so the next call loads again.
Imports System.IO
Imports System.Data.SqlClient
Imports System.IO.Ports

Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ' Unit from Column4 of the row last shown by Infooo.
    Private lode_infoo_unit As String

    ''' <summary>
    ''' Fills ListView4 with the total and per-store stock for grid row t1. Fills ListView1 with the
    ''' price tiers for the row's unit and shows the item's photo in PictureBox2. Returns early when
    ''' the same row or item is already shown.
    ''' </summary>
    Public Sub Infooo(ByVal t1 As Integer)
        ' al1 labels the total row in ListView4, and al2 to al7 label the price tiers in
        ' ListView1. They are filled only by the language branch below.
        Dim al1, al2, al3, al4, al5, al6, al7 As String
        ' Any exception ends the method silently. Rows added before the failure stay, so the lists
        ' can be left partly filled, and both guards are cleared so the next call loads again.
        Try
            ' This first guard checks the row index; tgbn = -1 means nothing has been shown yet. A
            ' repeat of the same row exits here only when the index is above 0. Row 0 falls
            ' through to the item-number check below.
            If tgbn = -1 Then
                ' On the first call the index is stored without any comparison, so even row 0 is
                ' loaded.
                tgbn = t1
            Else
                ' Example: calling with row 5 twice exits on the second call. Calling with row 0
                ' twice goes on to the item check, which exits only if the item and the unit are
                ' unchanged.
                If tgbn = t1 And tgbn > 0 Then
                    ' Leaving here keeps both lists and the picture exactly as the earlier call
                    ' left them.
                    Exit Sub
                Else
                    ' The new index is recorded before the item is read. A failure later in the
                    ' call resets it through the Catch.
                    tgbn = t1
                End If

            End If

            ' lode4 and lode5 take each store's two names inside the loop. lode9 and lode2 hold
            ' the grid row's item number and unit for the whole call.
            Dim lode4, lode5 As String
            Dim lode9 As String
            Dim lode2 As String
            ' Column1 holds the item number and Column4 the unit. A DBNull cell cannot be
            ' converted to String, so it throws. The outer Catch then ends the call before the
            ' lists are cleared.
            lode9 = DataGridView1.Rows(t1).Cells("Column1").Value
            ' The unit read here is used twice: for the repeat check below, and later to pick
            ' which of unite1, unite2 or unite3 supplies the prices.
            lode2 = DataGridView1.Rows(t1).Cells("Column4").Value
            ' lode_infoo2 holds the last item loaded. It is empty before the first load and again
            ' after any failure, because the Catch resets it. A field that is still Nothing also
            ' passes, since Nothing equals "" in a Visual Basic string comparison.
            If lode_infoo2 = "" Then
                ' On the first item shown both fields take this item, and the repeat check is
                ' skipped.
                lode_infoo1 = lode9
                lode_infoo2 = lode9
                lode_infoo_unit = lode2
            Else
                ' lode_infoo1 always takes the new item number, so at the test below it differs
                ' from lode_infoo2 only when the item has changed.
                lode_infoo1 = lode9
                ' This second guard checks the item number and the unit in Column4. A different
                ' grid row that holds the same item in the same unit exits here.
                If lode_infoo1 = lode_infoo2 AndAlso lode2 = lode_infoo_unit Then
                    ' Example: rows 3 and 7 both hold item 100 in the same unit. Moving from row 3
                    ' to row 7 passes the row guard but exits here, and row 3's lists stay on
                    ' screen. If row 7 held the same item in a different unit, the call would go
                    ' on and reload.
                    Exit Sub
                Else
                    ' Both guard values are stored before any data is loaded. If a load then
                    ' fails, the Catch clears them again.
                    lode_infoo2 = lode9
                    lode_infoo_unit = lode2
                End If
            End If
            ' The lists are cleared only after both guards, so an early exit keeps the current
            ' display.
            ListView1.Items.Clear()
            ' Both lists are emptied together, so one item's prices are not left beside another
            ' item's stock.
            ListView4.Items.Clear()
            ' close_lan 1 and 3 share one label set and 2 picks the English set. Any other
            ' value leaves every label Nothing.
            If close_lan = 1 Or close_lan = 3 Then
                ' These are the Arabic labels, in the same order as the English set below: the
                ' total first, then the six price tiers from al2 to al7.
                al1 = "مجموع الكمية"
                al2 = "المستهلك"
                al3 = "مفرق"
                al4 = "تصدير"
                al5 = "موزع"
                al6 = "1/2جملة"
                al7 = "جملة"

            ElseIf close_lan = 2 Then
                al1 = "Total qua."
                al2 = "Customer"
                al3 = "Retail"
                al4 = "Export"
                al5 = "Distributor"
                al6 = "Half wholesale"
                al7 = "Wholesale"

            End If
            ' In Visual Basic string comparison Nothing equals "", so this test is true only for a
            ' non-empty item number.
            If lode9 <> Nothing Or lode9 <> "" Then
                ' One value is tested against mnumber, trem10 and trem11, so a match on any of the
                ' three finds the item.
                strSQL34 = "select * from treetable1 where mnumber = @mnumber or trem10 = @mnumber or trem11 = @mnumber"
                ' Fill opens the connection itself when it is closed and closes it again
                ' afterwards.
                data_adapter34 = New SqlDataAdapter(strSQL34, CSUD)
                ' One named parameter serves all three references to @mnumber in the query, so the
                ' item number is added once.
                data_adapter34.SelectCommand.Parameters.AddWithValue("@mnumber", lode9)
                ' A fresh DataSet is made on each call, so rows from the previous item are never
                ' mixed into this lookup.
                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                ' When several rows match, the last one returned is used. The query has no ORDER
                ' BY, so which row that is is not fixed.
                kk34 = data_set34.Tables(0).Rows.Count - 1
                ' With no match both lists stay empty and the picture keeps the previous image.
                If kk34 >= 0 Then
                    ' Every later value comes from this one row: the total, the store stock
                    ' columns, the unit columns, the prices and the photo key.
                    data_row34 = data_set34.Tables(0).Rows(kk34)



                    ' The total, trem34, is always the first row of ListView4, ahead of any store
                    ' row. Val yields 0 for text that does not start with a number, for example
                    ' "abc".
                    item = ListView4.Items.Add(al1)
                    ' Only the total goes through Val. The store stock cells below are added as
                    ' they are stored.
                    item.SubItems.Add(Val(data_row34.Item("trem34")))
                    ' SubItems(0) is the item's own first cell, so these colours mark the total
                    ' row's label. The store rows added later keep the default colours.
                    item.SubItems(0).BackColor = Color.Lavender
                    item.SubItems(0).ForeColor = Color.Blue

                    ' The snumber order of this query is what ties each store to a stock column in
                    ' the loop below.
                    strSQL25 = "select * from stores1 order by snumber asc"
                    ' The query has no filter, so every store is read. The reselp and ComboBox2
                    ' tests inside the loop decide which stores are listed.
                    data_adapter25 = New SqlDataAdapter(strSQL25, CSUD)
                    data_set25 = New DataSet
                    data_adapter25.Fill(data_set25)
                    ' kk25 is the index of the last store row, or -1 when stores1 is empty.
                    kk25 = data_set25.Tables(0).Rows.Count - 1
                    ' With no stores, ListView4 holds only the total row, and the price list and
                    ' photo steps below still run.
                    If kk25 >= 0 Then
                        ' Store rows map to stock columns by position in the snumber order, not by
                        ' store number. Positions 0 to 14 read trem41 to trem55, and positions 15
                        ' to 34 read trem71 to trem90. For example the third store (i = 2) reads
                        ' trem43 and the sixteenth (i = 15) reads trem71. A new store that sorts
                        ' earlier moves every later store onto its neighbour's column.
                        For i As Integer = "0" To kk25

                            ' Each store's two names are taken before any position test. A DBNull
                            ' name cannot be cast to String, so it throws to the outer Catch: the
                            ' stores already listed stay, no price rows are added and the picture
                            ' does not change.
                            data_row25 = data_set25.Tables(0).Rows(i)
                            lode4 = data_row25.Item("sname")
                            lode5 = data_row25.Item("sname1")

                            ' With reselp "1" every store is listed. With "0" only the store whose
                            ' sname equals the trimmed ComboBox2 text is listed. Any other value
                            ' lists no store. The same pattern repeats for every position below.
                            If i = "0" Then
                                ' i = "0" is a numeric comparison, because Visual Basic converts
                                ' the string for the test, so it acts like i = 0. Position 0 is
                                ' the first store in snumber order and reads trem41 (41 + 0).
                                If reselp = "1" Then

                                    ' If close_lan is not 1, 2 or 3, neither branch runs and no
                                    ' store row is added, even with reselp "1".
                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        ' The stock cell is converted to text as stored. A DBNull
                                        ' cell throws here and ends the call with ListView4 partly
                                        ' filled.
                                        item.SubItems.Add(data_row34.Item("trem41"))
                                    ElseIf close_lan = 2 Then
                                        ' In English mode the row is labelled with sname1. The
                                        ' stock column is the same one the other language branch
                                        ' reads.
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem41"))
                                    End If
                                ElseIf reselp = "0" Then
                                    ' The filter compares with sname even when the English name
                                    ' sname1 is displayed, so ComboBox2 must hold the sname form.
                                    If lode4 = ComboBox2.Text.Trim Then

                                        ' A store that passes the ComboBox2 filter is listed with
                                        ' the same language choice and column as in the reselp "1"
                                        ' branch.
                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem41"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem41"))
                                        End If

                                    End If

                                End If

                            ElseIf i = "1" Then
                                ' Position 1, the second store, reads trem42 (41 + 1).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem42"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem42"))
                                    End If
                                ElseIf reselp = "0" Then
                                    ' Only an exact match after trimming counts. A ComboBox2 text
                                    ' that differs from sname in letter case lists nothing for
                                    ' this store.
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem42"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem42"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 2 Then
                                ' Position 2 reads trem43 (41 + 2). From here on the test uses a
                                ' plain number, which gives the same result as the quoted "0" and
                                ' "1" above.
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem43"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem43"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem43"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem43"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 3 Then
                                ' Position 3 reads trem44 (41 + 3).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem44"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem44"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem44"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem44"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 4 Then
                                ' Position 4 reads trem45 (41 + 4).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem45"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem45"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem45"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem45"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 5 Then
                                ' Position 5 reads trem46 (41 + 5).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem46"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem46"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem46"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem46"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 6 Then
                                ' Position 6 reads trem47 (41 + 6).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem47"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem47"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem47"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem47"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 7 Then
                                ' Position 7 reads trem48 (41 + 7).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem48"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem48"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem48"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem48"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 8 Then
                                ' Position 8 reads trem49 (41 + 8).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem49"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem49"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem49"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem49"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 9 Then
                                ' Position 9 reads trem50 (41 + 9).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem50"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem50"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem50"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem50"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 10 Then
                                ' Position 10 reads trem51 (41 + 10).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem51"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem51"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem51"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem51"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 11 Then
                                ' Position 11 reads trem52 (41 + 11).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem52"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem52"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem52"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem52"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 12 Then
                                ' Position 12 reads trem53 (41 + 12).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem53"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem53"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem53"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem53"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 13 Then
                                ' Position 13 reads trem54 (41 + 13).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem54"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem54"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem54"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem54"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 14 Then
                                ' Position 14 reads trem55 (41 + 14), the last column of the first
                                ' range.
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem55"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem55"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem55"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem55"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 15 Then
                                ' Position 15 jumps to trem71; no store reads trem56 to trem70.
                                If reselp = "1" Then

                                    ' Position 15 reads trem71 (71 + 15 − 15), the first column of
                                    ' the second range.
                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem71"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem71"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem71"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem71"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 16 Then
                                ' Position 16 reads trem72 (71 + 16 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem72"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem72"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem72"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem72"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 17 Then
                                ' Position 17 reads trem73 (71 + 17 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem73"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem73"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem73"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem73"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 18 Then
                                ' Position 18 reads trem74 (71 + 18 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem74"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem74"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem74"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem74"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 19 Then
                                ' Position 19 reads trem75 (71 + 19 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem75"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem75"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem75"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem75"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 20 Then
                                ' Position 20 reads trem76 (71 + 20 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem76"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem76"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem76"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem76"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 21 Then
                                ' Position 21 reads trem77 (71 + 21 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem77"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem77"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem77"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem77"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 22 Then
                                ' Position 22 reads trem78 (71 + 22 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem78"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem78"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem78"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem78"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 23 Then
                                ' Position 23 reads trem79 (71 + 23 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem79"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem79"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem79"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem79"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 24 Then
                                ' Position 24 reads trem80 (71 + 24 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem80"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem80"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem80"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem80"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 25 Then
                                ' Position 25 reads trem81 (71 + 25 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem81"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem81"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem81"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem81"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 26 Then
                                ' Position 26 reads trem82 (71 + 26 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem82"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem82"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem82"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem82"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 27 Then
                                ' Position 27 reads trem83 (71 + 27 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem83"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem83"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem83"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem83"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 28 Then
                                ' Position 28 reads trem84 (71 + 28 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem84"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem84"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem84"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem84"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 29 Then
                                ' Position 29 reads trem85 (71 + 29 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem85"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem85"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem85"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem85"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 30 Then
                                ' Position 30 reads trem86 (71 + 30 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem86"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem86"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem86"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem86"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 31 Then
                                ' Position 31 reads trem87 (71 + 31 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem87"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem87"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem87"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem87"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 32 Then
                                ' Position 32 reads trem88 (71 + 32 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem88"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem88"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem88"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem88"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 33 Then
                                ' Position 33 reads trem89 (71 + 33 − 15).
                                If reselp = "1" Then

                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem89"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem89"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem89"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem89"))
                                        End If

                                    End If
                                End If

                            ElseIf i = 34 Then
                                ' Position 34 (trem90) is the last one mapped. Stores past it are
                                ' read but never listed.
                                If reselp = "1" Then

                                    ' Position 34 reads trem90 (71 + 34 − 15). Example: with 36
                                    ' stores, positions 0 to 34 can be listed, and the 36th store
                                    ' (i = 35) matches no ElseIf and is skipped.
                                    If close_lan = 1 Or close_lan = 3 Then
                                        item = ListView4.Items.Add(lode4)
                                        item.SubItems.Add(data_row34.Item("trem90"))
                                    ElseIf close_lan = 2 Then
                                        item = ListView4.Items.Add(lode5)
                                        item.SubItems.Add(data_row34.Item("trem90"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If lode4 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then
                                            item = ListView4.Items.Add(lode4)
                                            item.SubItems.Add(data_row34.Item("trem90"))
                                        ElseIf close_lan = 2 Then
                                            item = ListView4.Items.Add(lode5)
                                            item.SubItems.Add(data_row34.Item("trem90"))
                                        End If

                                    End If
                                End If

                            End If

                        Next 'loop1

                    End If  'loop1select

                    ' The row's unit picks the price source. unite1 is tested first, then unite2,
                    ' then unite3, and the first match wins. A unit that matches none adds no
                    ' price rows.
                    If lode2 = data_row34.Item("unite1") Then
                        ' Each bas30x flag set to "1" shows one tier. Rows appear from al2 down to
                        ' al7, so bas306 goes with pro6, trem17 and trem23, and bas301 with pro1,
                        ' trem12 and trem18.
                        If bas306 = "1" Then
                            item = ListView1.Items.Add(al2)
                            ' With pricing "0", pro6 is shown as a stored price. With "1", pro6 is
                            ' a percent added to trem35. Any other value adds the label row with
                            ' no price.
                            If data_row34.Item("pricing") = "0" Then
                                ' A stored price is shown as it is in pro6, with no use of trem35.
                                item.SubItems.Add(data_row34.Item("pro6"))
                            ElseIf data_row34.Item("pricing") = "1" Then
                                ' For example, trem35 = 200 and pro6 = 15 give 200 + 200 * 15 /
                                ' 100 = 230.
                                item.SubItems.Add(data_row34.Item("trem35") + data_row34.Item("trem35") * data_row34.Item("pro6") / 100)
                            End If
                        End If
                        ' Same pattern as the tier above, with pro5 for al3. Example with pricing
                        ' "1": trem35 = 80 and pro5 = 25 give 80 + 80 * 25 / 100 = 100.
                        If bas305 = "1" Then
                            item = ListView1.Items.Add(al3)
                            If data_row34.Item("pricing") = "0" Then
                                item.SubItems.Add(data_row34.Item("pro5"))
                            ElseIf data_row34.Item("pricing") = "1" Then
                                item.SubItems.Add(data_row34.Item("trem35") + data_row34.Item("trem35") * data_row34.Item("pro5") / 100)
                            End If
                        End If
                        ' With pricing "1" a zero percent shows the base value. For example trem35
                        ' = 50 and pro4 = 0 give 50.
                        If bas304 = "1" Then
                            item = ListView1.Items.Add(al4)
                            If data_row34.Item("pricing") = "0" Then
                                item.SubItems.Add(data_row34.Item("pro4"))
                            ElseIf data_row34.Item("pricing") = "1" Then
                                item.SubItems.Add(data_row34.Item("trem35") + data_row34.Item("trem35") * data_row34.Item("pro4") / 100)
                            End If
                        End If
                        ' A negative percent lowers the price under pricing "1". For example
                        ' trem35 = 200 and pro3 = -10 give 180.
                        If bas303 = "1" Then
                            item = ListView1.Items.Add(al5)
                            If data_row34.Item("pricing") = "0" Then
                                item.SubItems.Add(data_row34.Item("pro3"))
                            ElseIf data_row34.Item("pricing") = "1" Then
                                item.SubItems.Add(data_row34.Item("trem35") + data_row34.Item("trem35") * data_row34.Item("pro3") / 100)
                            End If
                        End If
                        ' The / operator yields a Double, so fractional results are kept. For
                        ' example trem35 = 10 and pro2 = 12.5 give 11.25.
                        If bas302 = "1" Then
                            item = ListView1.Items.Add(al6)
                            If data_row34.Item("pricing") = "0" Then
                                item.SubItems.Add(data_row34.Item("pro2"))
                            ElseIf data_row34.Item("pricing") = "1" Then
                                item.SubItems.Add(data_row34.Item("trem35") + data_row34.Item("trem35") * data_row34.Item("pro2") / 100)
                            End If
                        End If
                        ' al7 is the last tier row and uses pro1, so its row appears below every
                        ' other enabled tier.
                        If bas301 = "1" Then
                            item = ListView1.Items.Add(al7)
                            If data_row34.Item("pricing") = "0" Then
                                item.SubItems.Add(data_row34.Item("pro1"))
                            ElseIf data_row34.Item("pricing") = "1" Then
                                item.SubItems.Add(data_row34.Item("trem35") + data_row34.Item("trem35") * data_row34.Item("pro1") / 100)
                            End If
                        End If

                    ElseIf lode2 = data_row34.Item("unite2") Then
                        ' The second and third units use stored prices only; pricing and the
                        ' percent formula apply to unite1 alone.
                        If bas306 = "1" Then
                            ' For the second unit the tiers read descending columns: al2 trem17,
                            ' al3 trem16, al4 trem15, al5 trem14, al6 trem13 and al7 trem12.
                            item = ListView1.Items.Add(al2)
                            item.SubItems.Add(data_row34.Item("trem17"))
                        End If
                        If bas305 = "1" Then
                            item = ListView1.Items.Add(al3)
                            item.SubItems.Add(data_row34.Item("trem16"))
                        End If
                        If bas304 = "1" Then
                            item = ListView1.Items.Add(al4)
                            item.SubItems.Add(data_row34.Item("trem15"))
                        End If
                        If bas303 = "1" Then
                            item = ListView1.Items.Add(al5)
                            item.SubItems.Add(data_row34.Item("trem14"))
                        End If
                        If bas302 = "1" Then
                            item = ListView1.Items.Add(al6)
                            item.SubItems.Add(data_row34.Item("trem13"))
                        End If
                        ' This is the lowest column of the second unit's range, trem12, shown as
                        ' the al7 row.
                        If bas301 = "1" Then
                            item = ListView1.Items.Add(al7)
                            item.SubItems.Add(data_row34.Item("trem12"))
                        End If

                    ElseIf lode2 = data_row34.Item("unite3") Then
                        ' For the third unit the same layout shifts up by six: al2 trem23 down to
                        ' al7 trem18.
                        If bas306 = "1" Then
                            item = ListView1.Items.Add(al2)
                            item.SubItems.Add(data_row34.Item("trem23"))
                        End If
                        If bas305 = "1" Then
                            item = ListView1.Items.Add(al3)
                            item.SubItems.Add(data_row34.Item("trem22"))
                        End If
                        If bas304 = "1" Then
                            item = ListView1.Items.Add(al4)
                            item.SubItems.Add(data_row34.Item("trem21"))
                        End If
                        If bas303 = "1" Then
                            item = ListView1.Items.Add(al5)
                            item.SubItems.Add(data_row34.Item("trem20"))
                        End If
                        If bas302 = "1" Then
                            item = ListView1.Items.Add(al6)
                            item.SubItems.Add(data_row34.Item("trem19"))
                        End If
                        If bas301 = "1" Then
                            item = ListView1.Items.Add(al7)
                            item.SubItems.Add(data_row34.Item("trem18"))
                        End If
                    End If

                    ' The photo lookup runs only when the item was found, because its key comes
                    ' from data_row34.
                    strSQL35 = "select * from lib_ph where txt = @txt "
                    data_adapter35 = New SqlDataAdapter(strSQL35, CSUD)
                    ' The photo key is the matched row's mnumber, not the grid value. An item
                    ' found through trem10 or trem11 still gets the photo stored under its
                    ' mnumber.
                    data_adapter35.SelectCommand.Parameters.AddWithValue("@txt", data_row34.Item("mnumber").ToString())
                    data_set35 = New DataSet
                    data_adapter35.Fill(data_set35)
                    c = data_set35.Tables(0).Rows.Count - 1

                    ' c is the photo row count minus one, so the stored photo is shown only when
                    ' exactly one row exists. No row (c = -1) or two or more rows (c >= 1) fall
                    ' back to the default picture.
                    If c = "0" Then
                        ' strin2 receives the photo bytes, and insertm1 wraps them so
                        ' Image.FromStream can read them.
                        Dim strin2() As Byte
                        Dim insertm1 As MemoryStream
                        ' A DBNull photo cannot be cast to a byte array. It throws to the outer
                        ' Catch, and the previous picture stays.
                        strin2 = data_set35.Tables(0).Rows(c)("photo")
                        ' Leave this stream open: Image.FromStream needs its source stream to stay
                        ' open for as long as the image is used, so disposing it here or wrapping
                        ' it in Using would break later drawing of PictureBox2.
                        insertm1 = New MemoryStream(strin2)
                        ' The old image is kept and disposed only after the new one is assigned.
                        ' Disposing it first would leave PictureBox2 pointing at a disposed image
                        ' if it repainted in between.
                        Dim oldImg As Image = PictureBox2.Image
                        ' Bytes that are not a valid image make FromStream throw to the outer
                        ' Catch before the assignment. The old image then stays shown and is not
                        ' disposed, because the next line is not reached.
                        PictureBox2.Image = Image.FromStream(insertm1)
                        ' On the first display PictureBox2 has no image, so there is nothing to
                        ' dispose.
                        If oldImg IsNot Nothing Then oldImg.Dispose()
                    Else

                        ' This inner Try keeps a missing default picture from reaching the outer
                        ' Catch, so the guards stay set and the lists just filled are kept.
                        Try
                            ' pp1 is joined to the file name with nothing between, so it must end
                            ' with a path separator. A missing or unreadable file is ignored, and
                            ' the previous picture stays.
                            Dim phh1 As String = pp1 & "wph" & ".jpg"
                            Dim oldImg As Image = PictureBox2.Image
                            ' Bitmap.FromFile is Image.FromFile, which keeps the file locked while
                            ' the image is in use. Disposing the replaced image releases the lock
                            ' it held.
                            Me.PictureBox2.Image = System.Drawing.Bitmap.FromFile(phh1)
                            If oldImg IsNot Nothing Then oldImg.Dispose()
                        Catch ex As Exception

                        End Try

                    End If


                End If  ' close of treetable1select

            Else
                ' An empty item number puts a blank total row in ListView4, fills ListView1 with
                ' blank values under the same tier flags and shows the default picture.
                item = ListView4.Items.Add(al1)
                item.SubItems.Add("")

                ' The same tier flags and the same top-to-bottom order as the price lists above,
                ' so the layout matches that of a found item.
                If bas306 = "1" Then
                    item = ListView1.Items.Add(al2)
                    item.SubItems.Add("")
                End If
                If bas305 = "1" Then
                    item = ListView1.Items.Add(al3)
                    item.SubItems.Add("")
                End If
                If bas304 = "1" Then
                    item = ListView1.Items.Add(al4)
                    item.SubItems.Add("")
                End If
                If bas303 = "1" Then
                    item = ListView1.Items.Add(al5)
                    item.SubItems.Add("")
                End If
                If bas302 = "1" Then
                    item = ListView1.Items.Add(al6)
                    item.SubItems.Add("")
                End If
                If bas301 = "1" Then
                    item = ListView1.Items.Add(al7)
                    item.SubItems.Add("")
                End If
                ' This loads the same default picture used when no single photo row is found.
                Try

                    Dim lode1 As String

                    ' The path is built the same way as the default picture path in the photo
                    ' step, so it has the same trailing-separator rule for pp1.
                    lode1 = pp1 & "wph" & ".jpg"
                    Dim oldImg As Image = PictureBox2.Image
                    Me.PictureBox2.Image = System.Drawing.Bitmap.FromFile(lode1)
                    If oldImg IsNot Nothing Then oldImg.Dispose()
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            ' Setting tgbn to -1 makes the first guard store the next index without comparing.
            tgbn = -1
            ' An empty lode_infoo2 sends the next call down the first-item branch, which also sets
            ' lode_infoo_unit, so that field needs no reset here.
            lode_infoo2 = ""
        End Try

    End Sub
End Class
