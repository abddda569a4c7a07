' Shows the stock and prices for the product in a chosen DataGridView1 row. Infooo reads the row's
' code and unit, finds the product in treetable1, fills ListView4 with quantities and ListView1
' with tier prices, then loads the product photo from lib_ph into PictureBox2. Store rows come
' from a second query on stores1, and its sort order decides which quantity column each store
' reads. The fields tgbn, lode_infoo1, lode_infoo2 and lode_infoo_unit keep their values between
' calls, which lets a repeated pick skip all database work. Display choices come from values
' declared outside the method and read on every call: close_lan for the language, reselp for which
' stores appear, bas301 to bas306 for which price tiers appear, and pp1 for the folder of the
' default picture.
Imports System.IO
Imports System.IO.Ports
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.[Shared]

Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ' Unit from Column4 of the row last shown by Infooo.
    Private lode_infoo_unit As String

    ''' <summary>
    ''' Refreshes the stock and price panels for the product in row t1 of DataGridView1. ListView4
    ''' gets the total quantity and the per-store quantities, ListView1 gets the price tiers for the
    ''' row's unit, and PictureBox2 gets the product photo. Two guards below skip the work when the
    ''' same row or the same product is picked again, and the old display stays on screen.
    ''' </summary>
    Public Sub Infooo(t1 As Integer)

        ' Labels for the rows this method adds. They are assigned only when close_lan is 1, 2 or
        ' 3. For any other value they stay Nothing, and the total and tier rows below are added
        ' with Nothing as their text. xxx1 labels the ListView4 total row.
        Dim xxx1 As String
        ' xxx2 labels the consumer tier, the first ListView1 row. It appears only while bas306 is
        ' "1".
        Dim xxx2 As String
        ' xxx3 labels the retail tier. It is gated by bas305 and priced from pro5, or from trem35
        ' plus pro5 percent, for the first unit, from trem16 for the second unit and from trem22
        ' for the third.
        Dim xxx3 As String
        ' xxx4 labels the export tier. It is gated by bas304 and priced from pro4 for the first
        ' unit, trem15 for the second and trem21 for the third.
        Dim xxx4 As String
        ' xxx5 labels the distributor tier. It is gated by bas303 and priced from pro3 for the
        ' first unit, trem14 for the second and trem20 for the third.
        Dim xxx5 As String
        ' xxx6 labels the half wholesale tier. It is gated by bas302 and priced from pro2 for the
        ' first unit, trem13 for the second and trem19 for the third.
        Dim xxx6 As String
        ' xxx7 labels the wholesale tier, the last ListView1 row. It appears only while bas301 is
        ' "1".
        Dim xxx7 As String

        ' Any exception, including one from a single unreadable field, ends the method without a
        ' message. Rows added before the failure stay in the lists, and the picture may still show
        ' the previous product. Both guards are then cleared, so the next call loads again.
        Try

            ' First guard, on the row index. A value of -1 means nothing has been shown yet.
            ' Picking the same index again returns before the lists are cleared, so the current
            ' display stays. Row 0 is exempt because of the tgbn > 0 test, and repeats of it are
            ' caught by the product check below instead. tgbn is updated before any data is read;
            ' a later failure sets it back to -1 in the Catch.
            If tgbn = -1 Then
                ' On the first call only the index is recorded. There is nothing on screen to
                ' compare against, so execution goes on to the product guard.
                tgbn = t1
            Else
                ' And evaluates both sides, and only both together cause the skip. For t1 = 5
                ' after a previous 5 the method returns. For t1 = 0 after a previous 0 it goes on
                ' to the product guard.
                If tgbn = t1 And tgbn > 0 Then
                    ' Returning here also leaves lode_infoo2 and lode_infoo_unit untouched, so the
                    ' product guard still describes what is on screen.
                    Return
                End If
                ' The new index is stored even when the product guard below then exits. tgbn can
                ' therefore point at a row that was not reloaded because it shows the same product
                ' as before.
                tgbn = t1
            End If


            ' Store name from sname for the current store position. It is displayed in close_lan
            ' modes 1 and 3, and it is the only name compared with ComboBox2.
            Dim ra1 As String
            ' Store name from sname1, displayed only when close_lan is 2.
            Dim ra2 As String

            ' Product code from Column1. It drives the treetable1 lookup and the product guard.
            Dim tyu As String
            ' Unit name from Column4. It picks which of the three price sets fills ListView1 and
            ' is part of the product guard.
            Dim tyu1 As String

            ' Column1 holds the code looked up below, and Column4 holds the unit name compared
            ' with unite1 to unite3. A row index outside the grid throws, and the outer Catch ends
            ' the method silently.
            tyu = DataGridView1.Rows(t1).Cells("Column1").Value
            ' Assigning a cell Value to a String converts it. A cell with no value gives Nothing,
            ' and a cell holding DBNull throws, which sends control to the Catch and clears both
            ' guards.
            tyu1 = DataGridView1.Rows(t1).Cells("Column4").Value


            ' Second guard, on the Column1 value and the Column4 unit. If both equal the last
            ' product and unit shown, the method exits with both lists untouched. lode_infoo2 is
            ' set before the query runs, so a value that finds no product is also remembered. An
            ' empty Column1 stores "" here, which makes the next pick always refresh.
            If lode_infoo2 = "" Then
                ' First pass of the product guard. The current and last codes are made equal and
                ' the unit is recorded, then loading continues because there is nothing earlier to
                ' compare with.
                lode_infoo1 = tyu
                lode_infoo2 = tyu
                lode_infoo_unit = tyu1

            Else

                ' lode_infoo1 only holds the incoming code for the comparison on the next line.
                ' lode_infoo2 is the code last shown.
                lode_infoo1 = tyu
                ' Both parts must match to skip. With "A100" and "box" last shown, another row
                ' with "A100" and "box" exits here. "A100" with "piece" reloads, so ListView1 can
                ' switch to that unit's prices.
                If lode_infoo1 = lode_infoo2 AndAlso tyu1 = lode_infoo_unit Then
                    ' At this point tgbn already names the new row. A later pick of that same row,
                    ' other than row 0, therefore returns at the first guard.
                    Exit Sub

                End If

                ' The code and unit are saved before any query runs, so they describe what the
                ' lists are about to show rather than what they showed.
                lode_infoo2 = tyu
                lode_infoo_unit = tyu1

            End If


            ' The lists are cleared only after both guards pass, which is why an early exit leaves
            ' the earlier content visible.
            ListView1.Items.Clear()

            ' ListView4 gets its total row back below whenever a product is found or the cell is
            ' empty.
            ListView4.Items.Clear()

            ' close_lan 1 and 3 select the Arabic labels and 2 selects English.
            If close_lan = 1 Or close_lan = 3 Then

                ' The Arabic set matches the English set below position for position: xxx1 is the
                ' total label, and xxx2 to xxx7 run from the consumer tier to the wholesale tier.
                ' Mode 3 shares these labels with mode 1 everywhere in this method.
                xxx1 = "مجموع الكمية"
                xxx2 = "المستهلك"
                xxx3 = "مفرق"
                xxx4 = "تصدير"
                xxx5 = "موزع"
                xxx6 = "1/2جملة"
                xxx7 = "جملة"

            ElseIf close_lan = 2 Then
                ' English labels for close_lan 2. Both modes read the same seven variables, so
                ' another language needs all seven assigned here and a matching store-name branch
                ' at every store position.
                xxx1 = "Total qua."
                xxx2 = "Customer"
                xxx3 = "Retail"
                xxx4 = "Export"
                xxx5 = "Distributor"
                xxx6 = "Half wholesale"
                xxx7 = "Wholesale"
            End If

            ' For strings, VB treats Nothing as equal to "", so both tests are the same. The
            ' branch runs whenever Column1 is not empty.
            If tyu <> Nothing Or tyu <> "" Then

                ' The one parameter is tested against mnumber, trem10 and trem11. A value stored
                ' in any of the three finds the product.
                strSQL34 = "select * from treetable1 where mnumber = @mnumber or trem10 = @mnumber or trem11 = @mnumber"
                ' Fill opens the connection itself when it is closed and returns it to that state
                ' afterwards, so the method makes no Open or Close call.
                data_adapter34 = New SqlClient.SqlDataAdapter(strSQL34, CSUD)
                ' One parameter value serves all three placeholders in the WHERE clause. Because
                ' it is passed as a parameter, quotes or other characters in the code are matched
                ' as plain text.
                data_adapter34.SelectCommand.Parameters.AddWithValue("@mnumber", tyu)
                ' A new DataSet is needed on each call because Fill appends rows to an existing
                ' table. Reusing data_set34 would keep earlier products' rows, and kk34 would then
                ' pick the last of them.
                data_set34 = New DataSet
                ' After Fill, Tables(0) holds the matches. With no match the table still exists
                ' but has zero rows, which the kk34 test below handles.
                data_adapter34.Fill(data_set34)
                ' When several products match, only the last row returned is used. The query has
                ' no ORDER BY, so which row that is depends on the server.
                kk34 = data_set34.Tables(0).Rows.Count - 1
                ' If no product matches, both lists stay cleared and PictureBox2 keeps the
                ' previous product's photo.
                If kk34 >= 0 Then


                    ' data_row34 feeds everything after this point: the total, the per-store
                    ' quantities, the price tiers and the mnumber used for the photo lookup.
                    data_row34 = data_set34.Tables(0).Rows(kk34)

                    ' The first ListView4 row always holds the total quantity, before any store
                    ' rows.
                    item = ListView4.Items.Add(xxx1)
                    ' Val reads only a leading number: "12.5 kg" gives 12.5, and text with no
                    ' leading digits gives 0. The store rows below pass their values through
                    ' unconverted.
                    item.SubItems.Add(Val(data_row34("trem34")))
                    ' SubItems(0) is the item itself. While UseItemStyleForSubItems keeps its
                    ' default of True, these colors apply to the whole row.
                    item.SubItems(0).BackColor = Color.Lavender
                    ' Only the total row gets these colors. Store rows keep the ListView defaults,
                    ' which sets the total apart from them.
                    item.SubItems(0).ForeColor = Color.Blue


                    ' Stores are matched to quantity columns by their position in this snumber
                    ' order, not by any key. The i-th store always reads a fixed column: positions
                    ' 0 to 14 read trem41 to trem55, and positions 15 to 34 read trem71 to trem90.
                    ' For example, the third store (i = 2) reads trem43 and the sixteenth (i = 15)
                    ' reads trem71. Adding a store with a lower snumber, or removing one, moves
                    ' every later store onto another store's column. A store past the 35th gets no
                    ' row at all.
                    strSQL25 = "select * from stores1 order by snumber asc"
                    ' The store list is queried again on every reload, so a change in stores1
                    ' shows up on the next pick, together with the position-to-column shift
                    ' described above.
                    data_adapter25 = New SqlClient.SqlDataAdapter(strSQL25, CSUD)
                    data_set25 = New DataSet
                    ' data_set25 is rebuilt each time for the same reason as data_set34: Fill
                    ' would otherwise append to the old store rows.
                    data_adapter25.Fill(data_set25)
                    kk25 = data_set25.Tables(0).Rows.Count - 1
                    ' With no store rows, ListView4 holds only the total row, and the method goes
                    ' straight on to the prices.
                    If kk25 >= 0 Then
                        ' The loop visits every store, but only positions 0 to 34 have a branch.
                        ' Later stores are read and skipped.
                        For i As Integer = 0 To kk25
                            ' Rows are visited in the query's snumber order, so i is the store's
                            ' rank, not its snumber. With stores numbered 10, 20 and 35 only, they
                            ' take positions 0, 1 and 2.
                            data_row25 = data_set25.Tables(0).Rows(i)

                            ' A null sname or sname1 cannot be converted to String. A store row
                            ' with either column null throws here, and the outer Catch ends the
                            ' method with the rows added so far still in ListView4.
                            ra1 = data_row25("sname")
                            ' sname1 is read for every store, even when close_lan is not 2, so a
                            ' null value can end the method in Arabic mode too.
                            ra2 = data_row25("sname1")


                            ' The column number follows from the position: 41 + i for i from 0 to
                            ' 14, and 56 + i for i from 15 to 34. The branches below differ only
                            ' in that column.
                            If i = 0 Then

                                ' reselp "1" lists every store, and "0" lists only the store whose
                                ' sname equals the trimmed ComboBox2 text. Any other reselp value
                                ' adds no store rows.
                                If reselp = "1" Then
                                    ' Each store quantity is read from data_row34 separately from
                                    ' trem34. The store rows are not summed, so they need not add
                                    ' up to the total row.
                                    If close_lan = 1 Or close_lan = 3 Then

                                        ' Items.Add returns the new row, so item now refers to it
                                        ' and the next SubItems.Add fills that row's second
                                        ' column.
                                        item = ListView4.Items.Add(ra1)
                                        ' The store quantity is shown as stored, with no Val
                                        ' conversion, unlike the total row.
                                        item.SubItems.Add(data_row34("trem41"))

                                    ElseIf close_lan = 2 Then

                                        ' If close_lan is none of 1, 2 or 3, neither branch adds a
                                        ' row, so no store appears even with reselp "1".
                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem41"))

                                    End If

                                ElseIf reselp = "0" Then

                                    ' The match always uses sname, even in English mode where
                                    ' sname1 is displayed, so ComboBox2 must hold sname text.
                                    If ra1 = ComboBox2.Text.Trim Then

                                        ' Each store whose sname equals the trimmed text adds its
                                        ' own row. Two stores sharing a name both appear, each
                                        ' with its own column.
                                        If close_lan = 1 Or close_lan = 3 Then

                                            ' Example: ComboBox2 shows " Main " and the first
                                            ' store's sname is "Main". The trimmed text matches,
                                            ' and ListView4 gets two rows: the total, then Main
                                            ' with its trem41 value.
                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem41"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem41"))

                                        End If

                                    End If

                                End If

                            ElseIf i = 1 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem42"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem42"))

                                    End If

                                ElseIf reselp = "0" Then

                                    ' sname itself is not trimmed, so a stored "Main " never
                                    ' equals the trimmed text "Main".
                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem42"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem42"))

                                        End If

                                    End If

                                End If

                            ElseIf i = 2 Then

                                ' Example: with reselp "1" and three stores in stores1, ListView4
                                ' ends with four rows, the total first and then one row per store
                                ' in snumber order.
                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem43"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem43"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem43"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem43"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 3 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem44"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem44"))

                                    End If

                                ElseIf reselp = "0" Then

                                    ' In reselp "0" mode only matching stores add rows. When no
                                    ' sname matches, ListView4 keeps just the total row.
                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem44"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem44"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 4 Then

                                ' Position 4 reads trem45, which is 41 + 4 under the first-block
                                ' rule.
                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem45"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem45"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem45"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem45"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 5 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem46"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem46"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem46"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem46"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 6 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem47"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem47"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem47"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem47"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 7 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem48"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem48"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem48"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem48"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 8 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem49"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem49"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem49"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem49"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 9 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem50"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem50"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem50"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem50"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 10 Then

                                ' Position 10 reads trem51, which is 41 + 10.
                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem51"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem51"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem51"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem51"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 11 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem52"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem52"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem52"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem52"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 12 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem53"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem53"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem53"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem53"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 13 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem54"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem54"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem54"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem54"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 14 Then

                                ' Position 14 is the last one under the 41 + i rule: 41 + 14 gives
                                ' trem55.
                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem55"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem55"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem55"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem55"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 15 Then

                                ' From the sixteenth store the column numbering jumps from trem55
                                ' to trem71. trem56 to trem70 are never read here.
                                If reselp = "1" Then
                                    ' Position 15 is the first one under the 56 + i rule: 56 + 15
                                    ' gives trem71.
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem71"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem71"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem71"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem71"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 16 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem72"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem72"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem72"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem72"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 17 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem73"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem73"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem73"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem73"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 18 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem74"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem74"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem74"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem74"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 19 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem75"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem75"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem75"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem75"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 20 Then

                                ' Position 20 reads trem76, which is 56 + 20.
                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem76"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem76"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem76"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem76"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 21 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem77"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem77"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem77"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem77"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 22 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem78"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem78"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem78"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem78"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 23 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem79"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem79"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem79"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem79"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 24 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem80"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem80"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem80"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem80"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 25 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem81"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem81"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem81"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem81"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 26 Then

                                ' Position 26 reads trem82, which is 56 + 26.
                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem82"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem82"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem82"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem82"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 27 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem83"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem83"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem83"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem83"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 28 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem84"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem84"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem84"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem84"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 29 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem85"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem85"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem85"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem85"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 30 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem86"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem86"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem86"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem86"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 31 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem87"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem87"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem87"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem87"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 32 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem88"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem88"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem88"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem88"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 33 Then

                                If reselp = "1" Then
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem89"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem89"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem89"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem89"))

                                        End If

                                    End If
                                End If

                            ElseIf i = 34 Then

                                ' The 35th store, reading trem90, is the last position with a
                                ' column.
                                If reselp = "1" Then
                                    ' With reselp "1" and 35 or more stores, ListView4 reaches its
                                    ' largest size here: the total row plus 35 store rows.
                                    If close_lan = 1 Or close_lan = 3 Then

                                        item = ListView4.Items.Add(ra1)
                                        item.SubItems.Add(data_row34("trem90"))

                                    ElseIf close_lan = 2 Then

                                        item = ListView4.Items.Add(ra2)
                                        item.SubItems.Add(data_row34("trem90"))

                                    End If

                                ElseIf reselp = "0" Then

                                    If ra1 = ComboBox2.Text.Trim Then

                                        If close_lan = 1 Or close_lan = 3 Then

                                            item = ListView4.Items.Add(ra1)
                                            item.SubItems.Add(data_row34("trem90"))

                                        ElseIf close_lan = 2 Then

                                            item = ListView4.Items.Add(ra2)
                                            item.SubItems.Add(data_row34("trem90"))

                                        End If

                                    End If
                                End If

                            End If

                        Next i


                    End If



                    ' The unit in Column4 is compared with unite1, then unite2, then unite3, and
                    ' the first match wins. If none match, ListView1 stays empty while the stock
                    ' figures in ListView4 are still shown. Only the first unit follows the
                    ' pricing flag.
                    If tyu1 = data_row34("unite1") Then

                        ' Tier rows run from consumer down to wholesale. bas306 to bas301 switch
                        ' the tiers on, and the same flags apply to all three units. The
                        ' tier-to-column map runs in reverse: consumer reads pro6, trem17 or
                        ' trem23, and wholesale reads pro1, trem12 or trem18.
                        If bas306 = "1" Then
                            ' item is reassigned for each tier row, so the price added next always
                            ' lands on the row just created. With a pricing value other than "0"
                            ' or "1", that row keeps only its label.
                            item = ListView1.Items.Add(xxx2)
                            ' With pricing "0", pro6 is a fixed price. With pricing "1", pro6 is a
                            ' percentage added on top of trem35. Any other pricing value adds the
                            ' label row with no price beside it.
                            If (data_row34("pricing") = "0") Then
                                ' A fixed price is shown as stored, with no conversion or
                                ' rounding.
                                item.SubItems.Add(data_row34("pro6"))
                            ElseIf (data_row34("pricing") = "1") Then
                                ' Example: trem35 = 80 and pro6 = 25 give 80 + (80 * 25) / 100 =
                                ' 100. The arithmetic is late-bound on the raw field values, so in
                                ' this mode both fields must hold numbers.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro6")) / 100)
                            End If
                        End If
                        ' Each tier flag is tested on its own, so a disabled tier drops out and
                        ' later rows move up. With bas306, bas305 and bas304 set to "1", "0" and
                        ' "1", the export row comes directly after the consumer row.
                        If bas305 = "1" Then
                            item = ListView1.Items.Add(xxx3)
                            If (data_row34("pricing") = "0") Then
                                item.SubItems.Add(data_row34("pro5"))
                            ElseIf (data_row34("pricing") = "1") Then
                                ' Example for this tier: trem35 = 80 and pro5 = 10 give 80 + 800 /
                                ' 100 = 88. The multiplication and division run before the
                                ' addition.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro5")) / 100)
                            End If
                        End If
                        If bas304 = "1" Then
                            item = ListView1.Items.Add(xxx4)
                            If (data_row34("pricing") = "0") Then
                                item.SubItems.Add(data_row34("pro4"))
                            ElseIf (data_row34("pricing") = "1") Then
                                ' The result keeps its fraction, with no rounding in this code.
                                ' trem35 = 30 and pro4 = 15 give 30 + 450 / 100 = 34.5.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro4")) / 100)
                            End If
                        End If
                        If bas303 = "1" Then
                            item = ListView1.Items.Add(xxx5)
                            If (data_row34("pricing") = "0") Then
                                item.SubItems.Add(data_row34("pro3"))
                            ElseIf (data_row34("pricing") = "1") Then
                                ' A zero percentage shows trem35 unchanged: pro3 = 0 with trem35 =
                                ' 80 gives 80 + 0 = 80.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro3")) / 100)
                            End If
                        End If
                        If bas302 = "1" Then
                            item = ListView1.Items.Add(xxx6)
                            If (data_row34("pricing") = "0") Then
                                item.SubItems.Add(data_row34("pro2"))
                            ElseIf (data_row34("pricing") = "1") Then
                                ' A negative percentage gives a price below trem35. trem35 = 200
                                ' and pro2 = -5 give 200 - 1000 / 100 = 190.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro2")) / 100)
                            End If
                        End If
                        If bas301 = "1" Then
                            item = ListView1.Items.Add(xxx7)
                            If (data_row34("pricing") = "0") Then
                                item.SubItems.Add(data_row34("pro1"))
                            ElseIf (data_row34("pricing") = "1") Then
                                ' Wholesale is the last tier row. With all six flags "1",
                                ' ListView1 ends with six rows in the order consumer, retail,
                                ' export, distributor, half wholesale, wholesale.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro1")) / 100)
                            End If
                        End If


                    ElseIf tyu1 = data_row34("unite2") Then

                        ' The second unit has fixed tier prices in trem17 down to trem12. The
                        ' pricing flag is not consulted here.
                        If bas306 = "1" Then
                            ' Example: unite1 is "piece", unite2 is "box" and Column4 is "box".
                            ' The first test fails, this branch runs, and ListView1 shows trem17
                            ' down to trem12. If Column4 equalled both unite1 and unite2, only the
                            ' unite1 branch would run.
                            item = ListView1.Items.Add(xxx2)
                            item.SubItems.Add(data_row34("trem17"))
                        End If

                        If bas305 = "1" Then
                            item = ListView1.Items.Add(xxx3)
                            ' The second unit's columns count down by one per tier: consumer
                            ' trem17, retail trem16, and so on down to wholesale trem12.
                            item.SubItems.Add(data_row34("trem16"))
                        End If

                        If bas304 = "1" Then
                            item = ListView1.Items.Add(xxx4)
                            item.SubItems.Add(data_row34("trem15"))
                        End If

                        If bas303 = "1" Then
                            item = ListView1.Items.Add(xxx5)
                            item.SubItems.Add(data_row34("trem14"))
                        End If

                        If bas302 = "1" Then
                            item = ListView1.Items.Add(xxx6)
                            item.SubItems.Add(data_row34("trem13"))
                        End If

                        If bas301 = "1" Then
                            item = ListView1.Items.Add(xxx7)
                            ' Like the fixed-price case of the first unit, these values are shown
                            ' exactly as stored.
                            item.SubItems.Add(data_row34("trem12"))
                        End If

                    ElseIf tyu1 = data_row34("unite3") Then

                        ' The third unit has fixed tier prices in trem23 down to trem18, again
                        ' without the pricing flag.
                        If bas306 = "1" Then
                            ' Control reaches this branch only when Column4 failed to match both
                            ' unite1 and unite2.
                            item = ListView1.Items.Add(xxx2)
                            item.SubItems.Add(data_row34("trem23"))
                        End If

                        If bas305 = "1" Then
                            item = ListView1.Items.Add(xxx3)
                            ' The third unit also counts down by one per tier: consumer trem23,
                            ' retail trem22, and so on down to wholesale trem18.
                            item.SubItems.Add(data_row34("trem22"))
                        End If

                        If bas304 = "1" Then
                            item = ListView1.Items.Add(xxx4)
                            item.SubItems.Add(data_row34("trem21"))
                        End If

                        If bas303 = "1" Then
                            item = ListView1.Items.Add(xxx5)
                            item.SubItems.Add(data_row34("trem20"))
                        End If

                        If bas302 = "1" Then
                            item = ListView1.Items.Add(xxx6)
                            item.SubItems.Add(data_row34("trem19"))
                        End If

                        If bas301 = "1" Then
                            item = ListView1.Items.Add(xxx7)
                            item.SubItems.Add(data_row34("trem18"))
                        End If

                    End If


                    ' The photo is looked up by the mnumber of the matched row, not by tyu. tyu
                    ' may have matched through trem10 or trem11 instead of mnumber.
                    strSQL35 = "select * from lib_ph where txt = @txt "
                    ' A new adapter and DataSet again keep photo rows from earlier products out of
                    ' the count taken below.
                    data_adapter35 = New SqlClient.SqlDataAdapter(strSQL35, CSUD)
                    ' ToString passes mnumber as text whatever its column type, so it is matched
                    ' as text against txt.
                    data_adapter35.SelectCommand.Parameters.AddWithValue("@txt", data_row34("mnumber").ToString())
                    data_set35 = New DataSet
                    data_adapter35.Fill(data_set35)
                    c = data_set35.Tables(0).Rows.Count - 1
                    ' c is the photo row count minus one. Exactly one photo row (c = 0) shows the
                    ' stored bytes. No row (c = -1) or several rows fall through to the default
                    ' picture file.
                    If Convert.ToDouble(c) = 0 Then

                        ' The photo column must hold binary data. A null photo fails this cast,
                        ' and the outer Catch then leaves the previous picture on screen.
                        Dim mmk As Byte() = DirectCast(data_set35.Tables(0).Rows(Convert.ToInt32(c))("photo"), Byte())
                        ' The stream is deliberately left open. Image.FromStream needs its stream
                        ' to stay open for as long as the image is used, and closing it early
                        ' makes later drawing of the image fail.
                        Dim ms As New MemoryStream(mmk)
                        ' The current image is held so it can be released once the new one is in
                        ' place.
                        Dim oldImg As Image = PictureBox2.Image
                        ' The new image is assigned before the old one is disposed, so PictureBox2
                        ' never holds a disposed image. If FromStream rejects the bytes it throws
                        ' here, before the Dispose, so the old image stays valid and on screen.
                        PictureBox2.Image = Image.FromStream(ms)
                        ' Disposing the replaced bitmap frees its memory straight away rather than
                        ' leaving one bitmap per pick for garbage collection.
                        If oldImg IsNot Nothing Then oldImg.Dispose()

                    Else

                        ' If the default picture is missing or unreadable, this inner Catch keeps
                        ' the previous product's photo in PictureBox2, and the error never reaches
                        ' the outer Catch.
                        Try
                            ' pp1 is joined by plain concatenation, so it must already end with a
                            ' path separator.
                            Dim path As String = pp1 & "wph.jpg"

                            ' Image.FromFile keeps wph.jpg locked until the image is disposed.
                            Dim oldImg As Image = PictureBox2.Image
                            ' FromFile throws when the file is missing or is not a readable image.
                            ' The throw comes before the assignment, so PictureBox2 still holds
                            ' oldImg.
                            PictureBox2.Image = Image.FromFile(path)
                            ' As in the photo branch, the old image is released only after the new
                            ' one is shown.
                            If oldImg IsNot Nothing Then oldImg.Dispose()
                        Catch ex As Exception

                        End Try

                    End If

                End If

            Else
                ' For an empty product cell, ListView4 gets a blank total row and ListView1
                ' placeholder rows with blank values for each enabled tier.
                item = ListView4.Items.Add(xxx1)
                ' The total row's value is blank, but the row keeps its place as the first
                ' ListView4 item, as it does for a found product.
                item.SubItems.Add("")

                ' These placeholder rows follow the same bas flags and order as the priced rows,
                ' so ListView1 has as many rows as a found product with the same flags would show.
                If bas306 = "1" Then
                    item = ListView1.Items.Add(xxx2)
                    item.SubItems.Add("")
                End If

                If bas305 = "1" Then
                    item = ListView1.Items.Add(xxx3)
                    item.SubItems.Add("")
                End If

                If bas304 = "1" Then
                    item = ListView1.Items.Add(xxx4)
                    item.SubItems.Add("")
                End If

                If bas303 = "1" Then
                    item = ListView1.Items.Add(xxx5)
                    item.SubItems.Add("")
                End If

                If bas302 = "1" Then
                    item = ListView1.Items.Add(xxx6)
                    item.SubItems.Add("")
                End If

                If bas301 = "1" Then
                    item = ListView1.Items.Add(xxx7)
                    item.SubItems.Add("")
                End If

                ' The same default-picture fallback as the no-photo case. A failure here also
                ' keeps the previous photo.
                Try
                    ' pp1 is joined by plain concatenation here too, so it must end with a path
                    ' separator.
                    Dim path As String = pp1 & "wph.jpg"

                    Dim oldImg As Image = PictureBox2.Image
                    ' As in the branch above, a throw from FromFile leaves PictureBox2 on oldImg,
                    ' and the inner Catch hides the error.
                    PictureBox2.Image = Image.FromFile(path)
                    If oldImg IsNot Nothing Then oldImg.Dispose()

                Catch ex As Exception
                End Try
            End If

        Catch ex As Exception
            ' lode_infoo1 and lode_infoo_unit keep their values. The empty lode_infoo2 alone
            ' decides how the next product check runs.
            tgbn = -1
            lode_infoo2 = ""
        End Try

    End Sub

End Class
