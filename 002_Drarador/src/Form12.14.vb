' Handles a cell change in DataGrid1. ner reads the current row and column and fills empty cells
' of that row with defaults. It recalculates the row amount and looks up the text in column 0
' against treetable1 rows with mchek = 1. A single match fills the row from that record and from
' ListBox10, then ends the method; no match or several matches disable the grid and bring
' GroupBox3 forward with TextBox10 and the match lists filled. Form-level state such as y, yy, xx,
' xx1, lin, matex1 and matnamex carries over between calls, so earlier calls decide which lookup
' branch runs, and only paths that reach the end refresh Label22, Label23, Label2 and Label24.
Imports System.Drawing.Printing
Imports System.Math
Imports System.Data.SqlClient

Imports DesktopSerialIO

Partial Public Class Form12
    Inherits Form


    ''' <summary>
    ''' Takes no arguments and works only through form fields and controls. col and y come from the
    ''' grid's current cell, and lin is the last row index that the summing loops below visit.
    ''' </summary>
    Sub ner()
        Dim col = DataGrid1.CurrentCell.ColumnNumber
        y = DataGrid1.CurrentCell.RowNumber
        ' xx is set to 1 whenever the current row differs from yy, the row stored at the end of
        ' the col <= 1 section; the third lookup pass below runs only while xx is 1 and clears it,
        ' so it runs once per newly entered row.
        If (yy <> y) Then
            xx = 1

        End If

        ' lin only grows here; it drops only in the Catch blocks below. Example: with lin = 2 and
        ' the cursor on row 5, lin becomes 5 and the loops then read rows 0 to 5.
        If lin < y Then
            lin = y
        End If

        ' Reaching column 1 with an empty name cell sends the cursor back to column 0 and stops
        ' before any defaults or totals. And evaluates both sides, so the cell is read even when
        ' col is not 1.
        If col = 1 And DataGrid1.Item(y, 0).ToString = "" Then
            DataGrid1.CurrentCell = New DataGridCell(y, 0)
            Exit Sub
        End If

        Dim Adapter4 As SqlDataAdapter

        Dim w As String
        Dim g As Integer
        Dim kodstr As String

        Try


            ' The matex1 = 1 branch runs one query on column 0's text and acts only when nothing
            ' matches. matex1 is reset to 0 whether the query matched, found nothing or failed
            ' with a message, so this branch runs once each time matex1 is set to 1.
            If matex1 = 1 Then
                Dim gd4 As New DataSet

                ' An empty name cell here also returns the cursor to column 0 and ends the method.
                If DataGrid1(y, 0) = "" Then
                    DataGrid1.CurrentCell = New DataGridCell(y, 0)
                    Exit Sub
                Else
                    kodstr = ""
                    ' The cell text passes through TextBox10 before becoming kodstr, so TextBox10
                    ' already holds the search text if GroupBox3 is shown below.
                    TextBox10.Text = DataGrid1(y, 0)
                    kodstr = TextBox10.Text

                    ' LIKE with % on both sides matches the text anywhere in mcom, and any % or _
                    ' in the cell act as wildcards. Passing the value as a parameter keeps quotes
                    ' in the text from changing the statement.
                    w = "select * from treetable1 where mchek = 1 AND mcom like @kodstr order by mname"
                    Adapter4 = New SqlDataAdapter(w, CSUD)
                    Adapter4.SelectCommand.Parameters.AddWithValue("@kodstr", "%" & kodstr & "%")
                    ' Mapping the default result name Table to treetable1 is what lets
                    ' gd4.Tables("treetable1") find the filled table.
                    Adapter4.TableMappings.Add("Table", "treetable1")
                    Try
                        Adapter4.Fill(gd4)
                        ' g is the index of the last returned row: -1 means no match, 0 exactly
                        ' one, higher values several.
                        g = gd4.Tables("treetable1").Rows.Count - 1
                        If g < 0 Then

                            ' With no match the grid is disabled and GroupBox3 brought to the
                            ' front, and the caret is placed after the text already in TextBox10.
                            DataGrid1.Enabled = False
                            GroupBox3.Visible = True
                            GroupBox3.BringToFront()

                            TextBox10.Focus()
                            TextBox10.SelectionStart = TextBox10.Text.Length
                            TextBox10.SelectionLength = 0
                        End If

                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4952")
                    End Try
                    matex1 = 0

                End If
            End If

        Catch ex As Exception
            ' Any other failure in this block, such as a cell read that throws, ends the method
            ' silently with no totals update.
            Exit Sub
        End Try

        ' use_kind selects the column layout of the defaults and calculations. With 0, column 4 is
        ' computed from columns 3 and 1 and column 5 feeds the discount sum; with 1 the same roles
        ' sit in columns 4, 5 and 6. A column 1 value that is empty or "1" is written back as the
        ' number 1.
        If use_kind = 0 Then
            '  +++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            If (DataGrid1.Item(y, 1).ToString() = "" Or DataGrid1.Item(y, 1).ToString() = "1") Then
                DataGrid1.Item(y, 1) = 1
            End If

            ' Empty numeric cells become 0 so that the Val calls and the = 0 tests after a lookup
            ' meet a number rather than empty text.
            If (DataGrid1.Item(y, 3).ToString() = "") Then
                DataGrid1.Item(y, 3) = 0
            End If


            If (DataGrid1.Item(y, 4).ToString() = "") Then
                DataGrid1.Item(y, 4) = 0
            End If

            If (DataGrid1.Item(y, 5).ToString() = "") Then
                DataGrid1.Item(y, 5) = 0
            End If

            If (DataGrid1.Item(y, 6).ToString() = "") Then
                DataGrid1.Item(y, 6) = ComboBox2.Text
            End If

        ElseIf use_kind = 1 Then
            ' This use_kind = 1 default set differs from the ones repeated further down. Here
            ' column 2 becomes 0, column 12 becomes 1, columns 8 to 10 are zeroed and column 11
            ' takes ComboBox2.Text. The later blocks set column 2 to 1 and column 7 to
            ' ComboBox2.Text.
            If (DataGrid1.Item(y, 1).ToString() = "" Or DataGrid1.Item(y, 1).ToString() = "1") Then
                DataGrid1.Item(y, 1) = 1
            End If

            If (DataGrid1.Item(y, 12).ToString() = "") Then
                DataGrid1.Item(y, 12) = 1
            End If


            If (DataGrid1.Item(y, 2).ToString() = "") Then
                DataGrid1.Item(y, 2) = 0
            End If

            If (DataGrid1.Item(y, 3).ToString() = "") Then
                DataGrid1.Item(y, 3) = 0
            End If

            If (DataGrid1.Item(y, 4).ToString() = "") Then
                DataGrid1.Item(y, 4) = 0
            End If

            If (DataGrid1.Item(y, 5).ToString() = "") Then
                DataGrid1.Item(y, 5) = 0
            End If

            If (DataGrid1.Item(y, 6).ToString() = "") Then
                DataGrid1.Item(y, 6) = 0
            End If

            If (DataGrid1.Item(y, 8).ToString() = "") Then
                DataGrid1.Item(y, 8) = 0
            End If

            If (DataGrid1.Item(y, 9).ToString() = "") Then
                DataGrid1.Item(y, 9) = 0
            End If

            If (DataGrid1.Item(y, 10).ToString() = "") Then
                DataGrid1.Item(y, 10) = 0
            End If
            If (DataGrid1.Item(y, 11).ToString() = "") Then
                DataGrid1.Item(y, 11) = ComboBox2.Text
            End If

        End If

        ' The use_valid block runs after the use_kind block, so it only fills cells still empty.
        ' Trace: with use_kind = 0 column 6 already holds ComboBox2.Text, and with use_kind = 1 it
        ' already holds 0, so today's short date lands in column 6 only when use_kind is neither 0
        ' nor 1.
        If (use_valid = 1) Then
            If (DataGrid1.Item(y, 1).ToString() = "" Or DataGrid1.Item(y, 1).ToString() = "1") Then
                DataGrid1.Item(y, 1) = 1
            End If

            If (DataGrid1.Item(y, 3).ToString() = "") Then
                DataGrid1.Item(y, 3) = 0
            End If


            If (DataGrid1.Item(y, 4).ToString() = "") Then
                DataGrid1.Item(y, 4) = 0
            End If

            If (DataGrid1.Item(y, 5).ToString() = "") Then
                DataGrid1.Item(y, 5) = 0
            End If

            If (DataGrid1.Item(y, 6).ToString() = "") Then
                DataGrid1.Item(y, 6) = Now.ToShortDateString
            End If

            If (DataGrid1.Item(y, 7).ToString() = "") Then
                DataGrid1.Item(y, 7) = ComboBox2.Text
            End If
        End If
        Try
            If use_kind = 0 Then
                ' The row amount is recalculated on every call, before any lookup. Val reads the
                ' leading number of the text and gives 0 when there is none, so column 3 = "2.5"
                ' and column 1 = "4" give 10, while an empty or non-numeric cell gives 0.
                DataGrid1.Item(y, 4) = Val(DataGrid1.Item(y, 3).ToString()) * Val(DataGrid1.Item(y, 1).ToString())
                ' dis is rebuilt from zero over rows 0..lin and copied into d after each row. With
                ' ch1 = 1 each row adds column 4 times column 5 over 100: rows (100, 10) and (50,
                ' 20) give 10 + 10 = 20. With ch1 = 0 the column 5 values are added as they stand,
                ' 10 + 20 = 30. Any other ch1 leaves d unchanged.
                dis = 0
                If ch1 = 1 Then
                    For i = 0 To lin


                        dis = dis + (Val(DataGrid1.Item(i, 4).ToString()) * Val(DataGrid1.Item(i, 5).ToString())) / 100


                        d = dis
                    Next
                ElseIf ch1 = 0 Then
                    For i = 0 To lin

                        dis = dis + Val(DataGrid1.Item(i, 5))
                        d = dis
                    Next
                End If

            ElseIf use_kind = 1 Then
                ' Same calculation for use_kind = 1, one column to the right: column 5 = column 4
                ' × column 1, and the discount sum reads columns 5 and 6.
                DataGrid1.Item(y, 5) = Val(DataGrid1.Item(y, 4).ToString()) * Val(DataGrid1.Item(y, 1).ToString())
                dis = 0
                If ch1 = 1 Then
                    For i = 0 To lin


                        dis = dis + (Val(DataGrid1.Item(i, 5).ToString()) * Val(DataGrid1.Item(i, 6).ToString())) / 100


                        d = dis
                    Next
                ElseIf ch1 = 0 Then
                    For i = 0 To lin

                        dis = dis + Val(DataGrid1.Item(i, 6))
                        d = dis
                    Next
                End If
            End If


        Catch ex As Exception
            ' A cell read that throws in either loop lowers lin by one, so the next call visits
            ' one row fewer. d keeps the sum of the rows read before the failure.
            lin = lin - 1

        End Try

        ' Label13 and MenuItem7 are toggled only when lin is at least 0 and first is 0. They are
        ' disabled if urebuya is 0, demo is 1 or round_data is 2, and enabled otherwise.
        If lin >= 0 And first = 0 Then
            If urebuya = 0 Or demo = 1 Or round_data = 2 Then
                Label13.Enabled = False
                MenuItem7.Enabled = False
            Else
                Label13.Enabled = True
                MenuItem7.Enabled = True
            End If
        End If
        ' In column 1 the column 0 text is looked up first, ordered by mfraction. That order has
        ' no effect, because only a one-row result is used here. Zero matches, several matches or
        ' a failed query fall through to the col <= 1 section below, which col = 1 also satisfies.
        If col = 1 Then
            Dim Adapter1 As SqlDataAdapter

            Dim dtks1 As String
            Dim gd1 As New DataSet
            Dim dv1 As DataView
            Dim q As Integer
            kodstr = DataGrid1.Item(y, 0).ToString()
            ' ListBox1 is emptied here even though this branch never adds to it; the later passes
            ' refill it.
            ListBox1.Items.Clear()

            dtks1 = "select * from treetable1 where mchek = 1 and mcom like @kodstr order by mfraction asc"


            Adapter1 = New SqlDataAdapter(dtks1, CSUD)
            Adapter1.SelectCommand.Parameters.AddWithValue("@kodstr", "%" & kodstr & "%")
            Adapter1.TableMappings.Add("Table", "treetable1")

            Try
                Adapter1.Fill(gd1)
                dt = gd1.Tables("treetable1")
                dv1 = New DataView(dt)
                g = gd1.Tables("treetable1").Rows.Count - 1
                If g = 0 Then
                    ' Exactly one match: the row takes the record's mcom as its name and unite1 as
                    ' column 2. matnamex keeps the name, and new_matprice runs with it before
                    ' ListBox10 is read.
                    data_row = gd1.Tables("treetable1").Rows(g)
                    DataGrid1.Item(y, 0) = data_row("mcom")
                    DataGrid1.Item(y, 2) = data_row("unite1")
                    matnamex = data_row("mcom")
                    new_matprice(matnamex, 1)
                    If lin < y Then
                        lin = y
                    End If

                    ' Label48 shows lin + 1, the number of rows 0..lin.
                    Label48.Text = lin + 1
                    ' q maps rpmony to a ListBox10 index and skips index 6: rpmony 5 reads item 5,
                    ' rpmony 6 reads item 7, rpmony 7 reads item 8. If ListBox10 has no item q,
                    ' the index throws and the Catch below shows the message.
                    If rpmony >= 6 Then
                        q = rpmony + 1
                    Else
                        q = rpmony
                    End If

                    ' Only cells still 0 are filled, so values already entered in the row are
                    ' kept. For use_kind = 0, column 3 takes ListBox10 item q and column 4 takes
                    ' that item times column 1 (12.5 × 3 = 37.5). Column 5 takes discou.
                    If use_kind = 0 Then

                        DataGrid1.Item(y, 2) = data_row("unite1")

                        If DataGrid1.Item(y, 3) = 0 Then

                            DataGrid1.Item(y, 3) = ListBox10.Items(q)
                        End If

                        If DataGrid1.Item(y, 4) = 0 Then
                            DataGrid1.Item(y, 4) = ListBox10.Items(q) * DataGrid1.Item(y, 1)

                        End If

                        If DataGrid1.Item(y, 5) = 0 Then
                            DataGrid1.Item(y, 5) = discou

                        End If

                    ElseIf use_kind = 1 Then
                        ' For use_kind = 1, unite1 goes to column 3, and the ListBox10 value, its
                        ' product with column 1, and discou go to columns 4, 5 and 6.
                        DataGrid1.Item(y, 3) = data_row("unite1")

                        If DataGrid1.Item(y, 4) = 0 Then

                            DataGrid1.Item(y, 4) = ListBox10.Items(q)

                        End If

                        If DataGrid1.Item(y, 5) = 0 Then
                            DataGrid1.Item(y, 5) = ListBox10.Items(q) * DataGrid1.Item(y, 1)

                        End If

                        If DataGrid1.Item(y, 6) = 0 Then
                            DataGrid1.Item(y, 6) = discou

                        End If
                    End If

                    ' Leaving here skips the totals at the end, so Label22 to Label24 keep their
                    ' old text until a later call reaches them.
                    DataGrid1.Focus()
                    matex1 = 0

                    Exit Sub

                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4953")
            End Try

        End If

        ' In column 0 or 1, up to three lookup passes follow. Each repeats the default fill, the
        ' single-match fill and the GroupBox3 handling; they differ in which row they read and
        ' where they leave the cursor.
        If col <= 1 Then
            ' First pass, only while rbbar is 1 and xx1 is 0.
            If rbbar = 1 And xx1 = 0 Then
                If use_kind = 0 Then
                    If (DataGrid1.Item(y, 1).ToString() = "" Or DataGrid1.Item(y, 1).ToString() = "1") Then
                        DataGrid1.Item(y, 1) = 1
                    End If

                    If (DataGrid1.Item(y, 3).ToString() = "") Then
                        DataGrid1.Item(y, 3) = 0
                    End If


                    If (DataGrid1.Item(y, 4).ToString() = "") Then
                        DataGrid1.Item(y, 4) = 0
                    End If

                    If (DataGrid1.Item(y, 5).ToString() = "") Then
                        DataGrid1.Item(y, 5) = 0
                    End If

                    If (DataGrid1.Item(y, 6).ToString() = "") Then
                        DataGrid1.Item(y, 6) = ComboBox2.Text
                    End If

                ElseIf use_kind = 1 Then
                    If (DataGrid1.Item(y, 1).ToString() = "" Or DataGrid1.Item(y, 1).ToString() = "1") Then
                        DataGrid1.Item(y, 1) = 1
                    End If

                    If (DataGrid1.Item(y, 2).ToString() = "") Then
                        DataGrid1.Item(y, 2) = 1
                    End If


                    If (DataGrid1.Item(y, 4).ToString() = "") Then
                        DataGrid1.Item(y, 4) = 0
                    End If

                    If (DataGrid1.Item(y, 5).ToString() = "") Then
                        DataGrid1.Item(y, 5) = 0
                    End If

                    If (DataGrid1.Item(y, 6).ToString() = "") Then
                        DataGrid1.Item(y, 6) = 0
                    End If
                    If (DataGrid1.Item(y, 7).ToString() = "") Then
                        DataGrid1.Item(y, 7) = ComboBox2.Text
                    End If

                End If

                If (use_valid = 1) Then
                    If (DataGrid1.Item(y, 1).ToString() = "" Or DataGrid1.Item(y, 1).ToString() = "1") Then
                        DataGrid1.Item(y, 1) = 1
                    End If

                    If (DataGrid1.Item(y, 3).ToString() = "") Then
                        DataGrid1.Item(y, 3) = 0
                    End If


                    If (DataGrid1.Item(y, 4).ToString() = "") Then
                        DataGrid1.Item(y, 4) = 0
                    End If

                    If (DataGrid1.Item(y, 5).ToString() = "") Then
                        DataGrid1.Item(y, 5) = 0
                    End If

                    If (DataGrid1.Item(y, 6).ToString() = "") Then
                        DataGrid1.Item(y, 6) = Now.ToShortDateString
                    End If

                    If (DataGrid1.Item(y, 7).ToString() = "") Then
                        DataGrid1.Item(y, 7) = ComboBox2.Text
                    End If
                End If
                Dim Adapter1 As SqlDataAdapter

                Dim dtks1 As String
                Dim gd1 As New DataSet
                Dim dv1 As DataView
                Dim q As Integer
                ' The search text comes from row 0, column 0, whatever the current row y is.
                kodstr = DataGrid1.Item(0, 0).ToString()
                ListBox1.Items.Clear()

                dtks1 = "select * from treetable1 where mchek = 1 and mcom like @kodstr order by mname"


                Adapter1 = New SqlDataAdapter(dtks1, CSUD)
                Adapter1.SelectCommand.Parameters.AddWithValue("@kodstr", "%" & kodstr & "%")
                Adapter1.TableMappings.Add("Table", "treetable1")

                Try
                    Adapter1.Fill(gd1)
                    dt = gd1.Tables("treetable1")
                    dv1 = New DataView(dt)
                    g = gd1.Tables("treetable1").Rows.Count - 1
                    If g = 0 Then
                        data_row = gd1.Tables("treetable1").Rows(g)
                        ' On a single match xx1 is raised, so this pass is skipped while xx1 stays
                        ' above 0. y steps back one row unless already 0, the match is written to
                        ' that row, and the cursor moves to column 0 of the row after it.
                        xx1 = xx1 + 1

                        If y > 0 Then
                            y = y - 1
                        End If
                        DataGrid1.Item(y, 0) = data_row("mcom")
                        matnamex = data_row("mcom")
                        new_matprice(matnamex, 1)

                        If lin < y Then
                            lin = y
                        End If

                        Label48.Text = lin + 1
                        If rpmony >= 6 Then
                            q = rpmony + 1
                        Else
                            q = rpmony
                        End If

                        If use_kind = 0 Then

                            DataGrid1.Item(y, 2) = data_row("unite1")

                            If DataGrid1.Item(y, 3) = 0 Then

                                DataGrid1.Item(y, 3) = ListBox10.Items(q)
                            End If

                            If DataGrid1.Item(y, 4) = 0 Then
                                DataGrid1.Item(y, 4) = ListBox10.Items(q) * DataGrid1.Item(y, 1)

                            End If

                            If DataGrid1.Item(y, 5) = 0 Then
                                DataGrid1.Item(y, 5) = discou

                            End If

                        ElseIf use_kind = 1 Then
                            DataGrid1.Item(y, 3) = data_row("unite1")

                            If DataGrid1.Item(y, 4) = 0 Then

                                DataGrid1.Item(y, 4) = ListBox10.Items(q)

                            End If

                            If DataGrid1.Item(y, 5) = 0 Then
                                DataGrid1.Item(y, 5) = ListBox10.Items(q) * DataGrid1.Item(y, 1)

                            End If

                            If DataGrid1.Item(y, 6) = 0 Then
                                DataGrid1.Item(y, 6) = discou

                            End If
                        End If

                        DataGrid1.Focus()
                        DataGrid1.CurrentCell = New DataGridCell(y + 1, 0)
                        matex1 = 0

                        Exit Sub

                    ElseIf g < 0 Then
                        ' No match: the grid is disabled and GroupBox3 is shown with TextBox10
                        ' holding the search text. When umata is 0, Label41 and MenuItem3 are also
                        ' disabled. The method ends without totals.
                        DataGrid1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()

                        If umata = 0 Then
                            Label41.Enabled = False
                            MenuItem3.Enabled = False

                        End If
                        GroupBox3.Focus()
                        TextBox10.Focus()
                        TextBox10.Text = kodstr

                        Exit Sub


                    Else

                        ' Several matches: each mcom goes to ListBox1 and its unite1 to ListBox9,
                        ' so position i in one list pairs with position i in the other. Only
                        ' ListBox1 is cleared in this method.
                        For i = 0 To g

                            data_row = gd1.Tables("treetable1").Rows(i)

                            ListBox1.Items.Add(data_row("mcom"))
                            ListBox9.Items.Add(data_row("unite1"))

                        Next

                        DataGrid1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()

                        If umata = 0 Then
                            Label41.Enabled = False
                            MenuItem3.Enabled = False

                        End If
                        ' Focus is set three times in a row; the last call leaves TextBox10
                        ' focused.
                        GroupBox3.Focus()
                        ListBox1.Focus()
                        TextBox10.Focus()
                        TextBox10.Text = kodstr

                    End If

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4954")
                End Try
            End If

            Try
                ' Second pass: when rbbar is 1 and the row above does not hold matnamex, y moves
                ' up one row and that row's text is looked up. And evaluates both sides, so row y
                ' - 1 is read even when rbbar is not 1. On row 0, if that read throws, the Catch
                ' at the end of this block sets y to 0.
                If rbbar = 1 And DataGrid1.Item(y - 1, 0).ToString() <> matnamex Then
                    y = y - 1
                    If use_kind = 0 Then
                        If (DataGrid1.Item(y, 1).ToString() = "" Or DataGrid1.Item(y, 1).ToString() = "1") Then
                            DataGrid1.Item(y, 1) = 1
                        End If

                        If (DataGrid1.Item(y, 3).ToString() = "") Then
                            DataGrid1.Item(y, 3) = 0
                        End If

                        If (DataGrid1.Item(y, 4).ToString() = "") Then
                            DataGrid1.Item(y, 4) = 0
                        End If

                        If (DataGrid1.Item(y, 5).ToString() = "") Then
                            DataGrid1.Item(y, 5) = 0
                        End If

                        If (DataGrid1.Item(y, 6).ToString() = "") Then
                            DataGrid1.Item(y, 6) = ComboBox2.Text
                        End If

                    ElseIf use_kind = 1 Then
                        If (DataGrid1.Item(y, 1).ToString() = "" Or DataGrid1.Item(y, 1).ToString() = "1") Then
                            DataGrid1.Item(y, 1) = 1
                        End If

                        If (DataGrid1.Item(y, 2).ToString() = "") Then
                            DataGrid1.Item(y, 2) = 1
                        End If
                        If (DataGrid1.Item(y, 4).ToString() = "") Then
                            DataGrid1.Item(y, 4) = 0
                        End If

                        If (DataGrid1.Item(y, 5).ToString() = "") Then
                            DataGrid1.Item(y, 5) = 0
                        End If

                        If (DataGrid1.Item(y, 6).ToString() = "") Then
                            DataGrid1.Item(y, 6) = 0
                        End If
                        If (DataGrid1.Item(y, 7).ToString() = "") Then
                            DataGrid1.Item(y, 7) = ComboBox2.Text
                        End If

                    End If

                    If (use_valid = 1) Then
                        If (DataGrid1.Item(y, 1).ToString() = "" Or DataGrid1.Item(y, 1).ToString() = "1") Then
                            DataGrid1.Item(y, 1) = 1
                        End If

                        If (DataGrid1.Item(y, 3).ToString() = "") Then
                            DataGrid1.Item(y, 3) = 0
                        End If


                        If (DataGrid1.Item(y, 4).ToString() = "") Then
                            DataGrid1.Item(y, 4) = 0
                        End If

                        If (DataGrid1.Item(y, 5).ToString() = "") Then
                            DataGrid1.Item(y, 5) = 0
                        End If

                        If (DataGrid1.Item(y, 6).ToString() = "") Then
                            DataGrid1.Item(y, 6) = Now.ToShortDateString
                        End If

                        If (DataGrid1.Item(y, 7).ToString() = "") Then
                            DataGrid1.Item(y, 7) = ComboBox2.Text
                        End If
                    End If
                    Dim Adapter1 As SqlDataAdapter

                    Dim dtks1 As String
                    Dim gd1 As New DataSet
                    Dim dv1 As DataView
                    Dim q As Integer
                    ' The search text is row y's column 0, read after the step up.
                    kodstr = DataGrid1.Item(y, 0).ToString()
                    ListBox1.Items.Clear()

                    dtks1 = "select * from treetable1 where mchek = 1 and mcom like @kodstr order by mname"


                    Adapter1 = New SqlDataAdapter(dtks1, CSUD)
                    Adapter1.SelectCommand.Parameters.AddWithValue("@kodstr", "%" & kodstr & "%")
                    Adapter1.TableMappings.Add("Table", "treetable1")

                    Try
                        Adapter1.Fill(gd1)
                        dt = gd1.Tables("treetable1")
                        dv1 = New DataView(dt)
                        g = gd1.Tables("treetable1").Rows.Count - 1
                        If g = 0 Then
                            data_row = gd1.Tables("treetable1").Rows(g)
                            DataGrid1.Item(y, 0) = data_row("mcom")
                            matnamex = data_row("mcom")
                            new_matprice(matnamex, 1)
                            ' A single match raises xx1 here as well, so the first pass is skipped
                            ' on later calls. The cursor moves to column 0 of the next row.
                            xx1 = xx1 + 1

                            If lin < y Then
                                lin = y
                            End If

                            Label48.Text = lin + 1
                            If rpmony >= 6 Then
                                q = rpmony + 1
                            Else
                                q = rpmony
                            End If

                            If use_kind = 0 Then

                                DataGrid1.Item(y, 2) = data_row("unite1")

                                If DataGrid1.Item(y, 3) = 0 Then

                                    DataGrid1.Item(y, 3) = ListBox10.Items(q)
                                End If

                                If DataGrid1.Item(y, 4) = 0 Then
                                    DataGrid1.Item(y, 4) = ListBox10.Items(q) * DataGrid1.Item(y, 1)

                                End If

                                If DataGrid1.Item(y, 5) = 0 Then
                                    DataGrid1.Item(y, 5) = discou

                                End If

                            ElseIf use_kind = 1 Then
                                DataGrid1.Item(y, 3) = data_row("unite1")

                                If DataGrid1.Item(y, 4) = 0 Then

                                    DataGrid1.Item(y, 4) = ListBox10.Items(q)

                                End If

                                If DataGrid1.Item(y, 5) = 0 Then
                                    DataGrid1.Item(y, 5) = ListBox10.Items(q) * DataGrid1.Item(y, 1)

                                End If

                                If DataGrid1.Item(y, 6) = 0 Then
                                    DataGrid1.Item(y, 6) = discou

                                End If
                            End If

                            DataGrid1.Focus()
                            DataGrid1.CurrentCell = New DataGridCell(y + 1, 0)
                            matex1 = 0

                            Exit Sub

                        ElseIf g < 0 Then
                            DataGrid1.Enabled = False
                            GroupBox3.Visible = True
                            GroupBox3.BringToFront()

                            If umata = 0 Then
                                Label41.Enabled = False
                                MenuItem3.Enabled = False

                            End If
                            GroupBox3.Focus()
                            TextBox10.Focus()
                            TextBox10.Text = kodstr

                            Exit Sub


                        Else


                            For i = 0 To g

                                data_row = gd1.Tables("treetable1").Rows(i)

                                ListBox1.Items.Add(data_row("mcom"))
                                ListBox9.Items.Add(data_row("unite1"))

                            Next

                            DataGrid1.Enabled = False
                            GroupBox3.Visible = True
                            GroupBox3.BringToFront()

                            If umata = 0 Then
                                Label41.Enabled = False
                                MenuItem3.Enabled = False

                            End If
                            GroupBox3.Focus()
                            ListBox1.Focus()
                            TextBox10.Focus()
                            TextBox10.Text = kodstr

                        End If

                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4955")
                    End Try


                End If

            Catch ex As Exception
                ' A failure anywhere in the second pass sets y to 0, so the third pass and yy
                ' below use row 0.
                y = 0

            End Try

            ' Third pass: runs when xx was set at the top and the row's name cell is not empty. xx
            ' is cleared first, so a repeated call on the same row skips it.
            If xx = 1 And DataGrid1.Item(y, 0).ToString() <> "" Then
                xx = 0
                If use_kind = 0 Then
                    If (DataGrid1.Item(y, 1).ToString() = "" Or DataGrid1.Item(y, 1).ToString() = "1") Then
                        DataGrid1.Item(y, 1) = 1
                    End If

                    If (DataGrid1.Item(y, 3).ToString() = "") Then
                        DataGrid1.Item(y, 3) = 0
                    End If


                    If (DataGrid1.Item(y, 4).ToString() = "") Then
                        DataGrid1.Item(y, 4) = 0
                    End If

                    If (DataGrid1.Item(y, 5).ToString() = "") Then
                        DataGrid1.Item(y, 5) = 0
                    End If

                    If (DataGrid1.Item(y, 6).ToString() = "") Then
                        DataGrid1.Item(y, 6) = ComboBox2.Text
                    End If

                ElseIf use_kind = 1 Then
                    If (DataGrid1.Item(y, 1).ToString() = "" Or DataGrid1.Item(y, 1).ToString() = "1") Then
                        DataGrid1.Item(y, 1) = 1
                    End If

                    If (DataGrid1.Item(y, 2).ToString() = "") Then
                        DataGrid1.Item(y, 2) = 1
                    End If


                    If (DataGrid1.Item(y, 4).ToString() = "") Then
                        DataGrid1.Item(y, 4) = 0
                    End If

                    If (DataGrid1.Item(y, 5).ToString() = "") Then
                        DataGrid1.Item(y, 5) = 0
                    End If

                    If (DataGrid1.Item(y, 6).ToString() = "") Then
                        DataGrid1.Item(y, 6) = 0
                    End If
                    If (DataGrid1.Item(y, 7).ToString() = "") Then
                        DataGrid1.Item(y, 7) = ComboBox2.Text
                    End If

                End If

                If (use_valid = 1) Then
                    If (DataGrid1.Item(y, 1).ToString() = "" Or DataGrid1.Item(y, 1).ToString() = "1") Then
                        DataGrid1.Item(y, 1) = 1
                    End If

                    If (DataGrid1.Item(y, 3).ToString() = "") Then
                        DataGrid1.Item(y, 3) = 0
                    End If


                    If (DataGrid1.Item(y, 4).ToString() = "") Then
                        DataGrid1.Item(y, 4) = 0
                    End If

                    If (DataGrid1.Item(y, 5).ToString() = "") Then
                        DataGrid1.Item(y, 5) = 0
                    End If

                    If (DataGrid1.Item(y, 6).ToString() = "") Then
                        DataGrid1.Item(y, 6) = Now.ToShortDateString
                    End If

                    If (DataGrid1.Item(y, 7).ToString() = "") Then
                        DataGrid1.Item(y, 7) = ComboBox2.Text
                    End If
                End If
                ' ListBox1 is made visible before the query, whatever its result.
                ListBox1.Visible = True
                Dim Adapter1 As SqlDataAdapter

                Dim dtks1 As String
                Dim gd1 As New DataSet
                Dim dv1 As DataView
                Dim q As Integer
                kodstr = DataGrid1.Item(y, 0).ToString()
                ListBox1.Items.Clear()


                dtks1 = "select * from treetable1 where mchek = 1 and mcom like @kodstr order by mname"


                Adapter1 = New SqlDataAdapter(dtks1, CSUD)
                Adapter1.SelectCommand.Parameters.AddWithValue("@kodstr", "%" & kodstr & "%")
                Adapter1.TableMappings.Add("Table", "treetable1")

                Try
                    Adapter1.Fill(gd1)
                    dt = gd1.Tables("treetable1")
                    dv1 = New DataView(dt)
                    g = gd1.Tables("treetable1").Rows.Count - 1
                    If g = 0 Then
                        data_row = gd1.Tables("treetable1").Rows(g)
                        ' A single match fills the row as in the other passes, but it leaves lin
                        ' alone and does not move the cursor.
                        DataGrid1.Item(y, 0) = data_row("mcom")
                        matnamex = data_row("mcom")
                        new_matprice(matnamex, 1)

                        If rpmony >= 6 Then
                            q = rpmony + 1
                        Else
                            q = rpmony
                        End If

                        If use_kind = 0 Then

                            DataGrid1.Item(y, 2) = data_row("unite1")

                            If DataGrid1.Item(y, 3) = 0 Then

                                DataGrid1.Item(y, 3) = ListBox10.Items(q)
                            End If

                            If DataGrid1.Item(y, 4) = 0 Then
                                DataGrid1.Item(y, 4) = ListBox10.Items(q) * DataGrid1.Item(y, 1)

                            End If

                            If DataGrid1.Item(y, 5) = 0 Then
                                DataGrid1.Item(y, 5) = discou

                            End If

                        ElseIf use_kind = 1 Then
                            DataGrid1.Item(y, 3) = data_row("unite1")

                            If DataGrid1.Item(y, 4) = 0 Then

                                DataGrid1.Item(y, 4) = ListBox10.Items(q)

                            End If

                            If DataGrid1.Item(y, 5) = 0 Then
                                DataGrid1.Item(y, 5) = ListBox10.Items(q) * DataGrid1.Item(y, 1)

                            End If

                            If DataGrid1.Item(y, 6) = 0 Then
                                DataGrid1.Item(y, 6) = discou

                            End If
                        End If
                        ' Label48 shows lin + 1 even though this pass never raises lin to y.
                        Label48.Text = lin + 1


                        DataGrid1.Focus()
                        matex1 = 0

                        Exit Sub

                    ElseIf g < 0 Then
                        DataGrid1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()

                        If umata = 0 Then
                            Label41.Enabled = False
                            MenuItem3.Enabled = False

                        End If
                        GroupBox3.Focus()
                        TextBox10.Focus()
                        TextBox10.Text = kodstr

                        Exit Sub


                    Else

                        For i = 0 To g

                            data_row = gd1.Tables("treetable1").Rows(i)

                            ListBox1.Items.Add(data_row("mcom"))
                            ListBox9.Items.Add(data_row("unite1"))

                        Next

                        DataGrid1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()

                        If umata = 0 Then
                            Label41.Enabled = False
                            MenuItem3.Enabled = False

                        End If
                        GroupBox3.Focus()
                        ListBox1.Focus()
                        TextBox10.Focus()
                        TextBox10.Text = kodstr

                    End If

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4956")
                End Try
            End If
            ' yy stores the row handled here, and the next call compares its row with yy to decide
            ' whether to set xx. Paths that exit earlier leave yy unchanged.
            yy = y
        End If

        Try
            ' c is rebuilt from the amount column of rows 0..lin: column 4 for use_kind = 0,
            ' column 5 for use_kind = 1. Rows holding 100, 50 and an empty cell give 150.
            c = 0

            If use_kind = 0 Then

                For i = 0 To lin

                    c = c + Val(DataGrid1.Item(i, 4).ToString)

                Next

            ElseIf use_kind = 1 Then

                For i = 0 To lin

                    c = c + Val(DataGrid1.Item(i, 5).ToString)

                Next
            End If

        Catch ex As Exception

            ' As in the discount loops, a failed read lowers lin by one, and c keeps the rows
            ' summed before it.
            lin = lin - 1

        End Try

        ' Label2 is TextBox6's number plus d, and Label24 is c minus Label2. Example: c = 150, d =
        ' 20 and TextBox6 = "5" give Label2 = 25 and Label24 = 125. The values pass through label
        ' text, so Val re-reads what the labels display.
        Label22.Text = c
        Label23.Text = d
        Label2.Text = Val(TextBox6.Text) + Val(Label23.Text)
        Label24.Text = Val(Label22.Text) - Val(Label2.Text)
    End Sub


End Class
