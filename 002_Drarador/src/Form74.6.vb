' Handles the end of a cell edit in DataGridView1, which works as an item-entry grid backed by the
' SQL Server table treetable1. An edit in the code column or the name column runs a chain of
' parameterised lookups limited to mchek = 1 items. Exactly one matching item fills the edited row
' with its name, unit list, price and several copied or derived values. When a lookup cannot
' settle on one item, the handler records the row in mow_data1_row, disables the grid, opens the
' GroupBox3 search panel with the typed text and returns early. Otherwise it recomputes the row's
' line total, sums column 5 over the rows into Label15 and calls refdata. The row index, column
' index, typed text and query objects are fields shared with the rest of the form, not locals.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every path first normalises the row. It then does one of three things: fills the row from a
    ''' single item, opens the search panel and exits, or falls through to the totals. An exception
    ''' from the grid, a cast or the database goes to the one message box at the end and stops the
    ''' rest of the handler. Cells already written before the failure keep their new values.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try
            ' glbo is set to 1 before any other step, so it already holds 1 when a later step
            ' throws or a panel path exits early. This handler never sets it back.
            glbo = 1
            ' zx and uu hold the column and row being edited. Every later cell access uses uu, not
            ' the event arguments.
            zx = DataGridView1.CurrentCell.ColumnIndex
            ' Rows2 is shared by every lookup below. Each query overwrites it with its own row
            ' count before the test, so no branch acts on a count left from an earlier query.
            Dim Rows2 As Integer
            ' ron keeps the same row index as text. Only the search-panel paths use it, copying it
            ' into mow_data1_row, which is the record of the edited row those paths leave behind
            ' when they exit.
            ron = (DataGridView1.CurrentRow.Index).ToString
            uu = DataGridView1.CurrentRow.Index
            ' lap_datagridveiw1 runs after uu is captured and before any cell of the row is read.
            ' The defaults and lookups below therefore see the grid as that call leaves it.
            lap_datagridveiw1()

            ' Val returns 0 for an empty or non-numeric quantity, so such a quantity becomes 1.
            If Val(DataGridView1.Item(2, uu).Value) = 0 Then
                DataGridView1.Item(2, uu).Value = 1
            End If
            ' A price that reads as 0 is rewritten as a numeric 0, so an empty or non-numeric
            ' price cell becomes a real number. The price steps below then find it below 1 and
            ' fill it from the matched item.
            If Val(DataGridView1.Item(4, uu).Value) = 0 Then
                DataGridView1.Item(4, uu).Value = 0
            End If
            ' The line-total cell gets the same treatment. Column 5 stays numeric for the CDec sum
            ' over the rows, even when this row later takes a panel path and exits before its own
            ' total is computed.
            If Val(DataGridView1.Item(5, uu).Value) = 0 Then
                DataGridView1.Item(5, uu).Value = 0
            End If
            ' The cast requires Column9 to be a combo box cell. A cell of another type throws
            ' InvalidCastException, which lands in the outer Catch before any lookup runs.
            Dim cbk As DataGridViewComboBoxCell = CType(Me.DataGridView1.Rows(uu).Cells("Column9"), DataGridViewComboBoxCell)

            ' CStr gives an empty string for a cell with no value. An empty or unset Column9
            ' therefore takes the ComboBox1 text as its default.
            If "" = CStr(cbk.Value) Then
                With cbk
                    .Dispose()
                    ' The default comes from ComboBox1.Text, the same selection that is later
                    ' passed to waer and wer_hous_l for the row's derived columns.
                    .Value = ComboBox1.Text
                End With
            End If

            ' rd and nd are not local, so both are cleared on every edit. If they were not, a
            ' failed read below would leave the previous edit's text in place, and the lookup
            ' would run against that old text.
            rd = ""
            nd = ""

            ' Reading Value.ToString on an empty cell throws. The catch leaves rd as the empty
            ' string set above, which the checks below treat as no code entered.
            Try
                rd = DataGridView1.Item(0, uu).Value.ToString
            Catch ex As Exception
                ' In Visual Basic, comparing a String to Nothing with = is also true for an empty
                ' string, so this test passes whether rd is Nothing or empty.
                If rd = Nothing Then
                    rd = ""
                End If
            End Try
            Try
                ' Column 1 is read into nd the same way, so both texts are available whichever
                ' column was edited. Only the branch for the edited column uses its own text.
                nd = DataGridView1.Item(1, uu).Value.ToString
            Catch ex As Exception
                If nd = Nothing Then
                    nd = ""
                End If
            End Try
            ' The code column is tried in a fixed order: exact mnumber, exact trem10, exact
            ' trem11, then contains-matches on mnumber, trem10 and trem11. Changing the order
            ' changes which item wins when a code appears in more than one of these columns. Edits
            ' in columns other than 0 and 1 skip the lookup and only recalculate the totals.
            If zx = 0 Then
                ' A non-empty code starts the lookup chain. An empty code skips every query and
                ' goes to the panel branch at the end of this block.
                If rd <> "" Then
                    ' The typed code is passed as a parameter, so quotes in it do not alter the
                    ' query. Every lookup here only considers items with mchek = 1.
                    strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @kod "
                    ' Each query builds a new adapter over CSUD. Fill opens the connection for the
                    ' call when it is closed and closes it again afterwards.
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    ' AddWithValue takes the parameter type from rd, a String, so @kod is always
                    ' sent as a string value.
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@kod", rd)
                    ' A new DataSet for each query is needed because Fill appends to an existing
                    ' table. Reusing the old one would add this query's rows to the previous ones
                    ' and inflate Rows2.
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    ' Rows2 is the row count minus one. A value of 0 means exactly one match, a
                    ' positive value means several matches, and -1 means none. With 3 matching
                    ' items Rows2 is 2. Only a single match fills the row. An exact lookup with no
                    ' match or several matches falls through to the next lookup.
                    Rows2 = data_set1.Tables(0).Rows.Count - 1
                    If Rows2 = 0 Then
                        ' With Rows2 at 0, Rows(Rows2) is the first and only row of the result.
                        data_row1 = data_set1.Tables(0).Rows(Rows2)
                        ' The Column3 unit list is cleared and rebuilt for this item alone, so
                        ' units of an item the row held before can no longer be chosen.
                        With CType(Me.DataGridView1.Rows(uu).Cells("Column3"), DataGridViewComboBoxCell)
                            .Items.Clear()
                            ' The unit list always gets unite1. unite2 and unite3 are added only
                            ' when they are not empty strings.
                            .Items.Add(data_row1("unite1"))
                            If data_row1("unite2") <> "" Then
                                .Items.Add(data_row1("unite2"))
                            End If
                            If data_row1("unite3") <> "" Then
                                .Items.Add(data_row1("unite3"))
                            End If
                            .Dispose()
                            ' A match on mnumber selects the first unit and takes trem35 unchanged
                            ' as the price.
                            .Value = data_row1("unite1")
                        End With
                        ' The name column is overwritten with the item's mname, so a name typed
                        ' earlier in column 1 does not survive a code match.
                        DataGridView1.Item(1, uu).Value = data_row1("mname")
                        ' The price cell is filled from the item only when it holds less than 1. A
                        ' price of 1 or more that the user already typed is kept, while a price
                        ' below 1, such as 0.5, is replaced.
                        If Val(DataGridView1.Item(4, uu).Value) < 1 Then DataGridView1.Item(4, uu).Value = CDbl(Format(Val(data_row1("trem35")), countn))
                        ' waer computes Column15 from ComboBox1.Text and 35 item fields, trem41 to
                        ' trem55 and trem71 to trem90. Each field passes through Val, so
                        ' non-numeric text arrives as 0. The same call is repeated in all eight
                        ' filling branches, so a change to its arguments has to be made in each of
                        ' the eight places.
                        DataGridView1.Rows(uu).Cells("Column15").Value = waer(ComboBox1.Text, Val(data_row1("trem41")), Val(data_row1("trem42")), Val(data_row1("trem43")), Val(data_row1("trem44")), Val(data_row1("trem45")), Val(data_row1("trem46")), Val(data_row1("trem47")), Val(data_row1("trem48")), Val(data_row1("trem49")), Val(data_row1("trem50")), Val(data_row1("trem51")), Val(data_row1("trem52")), Val(data_row1("trem53")), Val(data_row1("trem54")), Val(data_row1("trem55")), Val(data_row1("trem71")), Val(data_row1("trem72")), Val(data_row1("trem73")), Val(data_row1("trem74")), Val(data_row1("trem75")), Val(data_row1("trem76")), Val(data_row1("trem77")), Val(data_row1("trem78")), Val(data_row1("trem79")), Val(data_row1("trem80")), Val(data_row1("trem81")), Val(data_row1("trem82")), Val(data_row1("trem83")), Val(data_row1("trem84")), Val(data_row1("trem85")), Val(data_row1("trem86")), Val(data_row1("trem87")), Val(data_row1("trem88")), Val(data_row1("trem89")), Val(data_row1("trem90")))
                        ' Column16 is derived from the item's mnumber, even when the match came
                        ' through trem10 or trem11.
                        DataGridView1.Rows(uu).Cells("Column16").Value = wer_hous_l(data_row1("mnumber"), ComboBox1.Text)
                        ' Column7 and Column8 take trem34 and ulimit as stored, without Val, so
                        ' these cells get the database values unconverted.
                        DataGridView1.Rows(uu).Cells("Column7").Value = data_row1("trem34")
                        DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("ulimit")

                        ' Unit names and the factors sub1 and sub2 are copied onto the row, so
                        ' later work on the row has them without another query.
                        DataGridView1.Rows(uu).Cells("Column10").Value = data_row1("unite1")
                        DataGridView1.Rows(uu).Cells("Column11").Value = data_row1("unite2")
                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("sub1")
                        DataGridView1.Rows(uu).Cells("Column13").Value = data_row1("unite3")
                        DataGridView1.Rows(uu).Cells("Column14").Value = data_row1("sub2")
                    Else
                        strSQL1 = "select * from treetable1 where mchek = 1 and trem10 = @kod"
                        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@kod", rd)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        Rows2 = data_set1.Tables(0).Rows.Count - 1
                        ' A single trem10 match fills the row the same way as an mnumber match,
                        ' except for the unit that is selected and the factor applied to the
                        ' price.
                        If Rows2 = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(Rows2)
                            With CType(Me.DataGridView1.Rows(uu).Cells("Column3"), DataGridViewComboBoxCell)
                                .Items.Clear()
                                .Items.Add(data_row1("unite1"))
                                If data_row1("unite2") <> "" Then
                                    .Items.Add(data_row1("unite2"))
                                End If
                                If data_row1("unite3") <> "" Then
                                    .Items.Add(data_row1("unite3"))
                                End If
                                .Dispose()
                                ' A match on trem10 selects the second unit and scales the base
                                ' price by sub1. With trem35 = 2.5 and sub1 = 12 the price becomes
                                ' 30.
                                .Value = data_row1("unite2")
                            End With
                            ' Column 0 keeps the code the user typed, because an exact trem10
                            ' match already equals it under the database comparison.
                            DataGridView1.Item(1, uu).Value = data_row1("mname")
                            If Val(DataGridView1.Item(4, uu).Value) < 1 Then DataGridView1.Item(4, uu).Value = CDbl(Format(Val(data_row1("trem35") * data_row1("sub1")), countn))
                            DataGridView1.Rows(uu).Cells("Column15").Value = waer(ComboBox1.Text, Val(data_row1("trem41")), Val(data_row1("trem42")), Val(data_row1("trem43")), Val(data_row1("trem44")), Val(data_row1("trem45")), Val(data_row1("trem46")), Val(data_row1("trem47")), Val(data_row1("trem48")), Val(data_row1("trem49")), Val(data_row1("trem50")), Val(data_row1("trem51")), Val(data_row1("trem52")), Val(data_row1("trem53")), Val(data_row1("trem54")), Val(data_row1("trem55")), Val(data_row1("trem71")), Val(data_row1("trem72")), Val(data_row1("trem73")), Val(data_row1("trem74")), Val(data_row1("trem75")), Val(data_row1("trem76")), Val(data_row1("trem77")), Val(data_row1("trem78")), Val(data_row1("trem79")), Val(data_row1("trem80")), Val(data_row1("trem81")), Val(data_row1("trem82")), Val(data_row1("trem83")), Val(data_row1("trem84")), Val(data_row1("trem85")), Val(data_row1("trem86")), Val(data_row1("trem87")), Val(data_row1("trem88")), Val(data_row1("trem89")), Val(data_row1("trem90")))
                            DataGridView1.Rows(uu).Cells("Column16").Value = wer_hous_l(data_row1("mnumber"), ComboBox1.Text)
                            DataGridView1.Rows(uu).Cells("Column7").Value = data_row1("trem34")
                            DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("ulimit")
                            DataGridView1.Rows(uu).Cells("Column10").Value = data_row1("unite1")
                            DataGridView1.Rows(uu).Cells("Column11").Value = data_row1("unite2")
                            DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("sub1")
                            DataGridView1.Rows(uu).Cells("Column13").Value = data_row1("unite3")
                            DataGridView1.Rows(uu).Cells("Column14").Value = data_row1("sub2")
                        Else
                            strSQL1 = "select * from treetable1 where mchek = 1 and trem11 = @kod "
                            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                            data_adapter1.SelectCommand.Parameters.AddWithValue("@kod", rd)
                            data_set1 = New DataSet
                            data_adapter1.Fill(data_set1)
                            Rows2 = data_set1.Tables(0).Rows.Count - 1
                            ' Only exactly one trem11 row is used. Zero or several rows fall
                            ' through to the contains-match on mnumber.
                            If Rows2 = 0 Then
                                data_row1 = data_set1.Tables(0).Rows(Rows2)
                                ' Only this branch copies the column 3 value into unit. It does so
                                ' before the unit list is rebuilt, so unit holds the selection
                                ' from before this edit.
                                unit = CStr(DataGridView1.Item(3, uu).Value)
                                With CType(Me.DataGridView1.Rows(uu).Cells("Column3"), DataGridViewComboBoxCell)
                                    .Items.Clear()
                                    .Items.Add(data_row1("unite1"))
                                    If data_row1("unite2") <> "" Then
                                        .Items.Add(data_row1("unite2"))
                                    End If
                                    If data_row1("unite3") <> "" Then
                                        .Items.Add(data_row1("unite3"))
                                    End If
                                    .Dispose()
                                    ' A match on trem11 selects the third unit and scales the
                                    ' price by sub2, the same way the trem10 branch uses sub1.
                                    .Value = data_row1("unite3")
                                End With
                                DataGridView1.Item(1, uu).Value = data_row1("mname")
                                If Val(DataGridView1.Item(4, uu).Value) < 1 Then DataGridView1.Item(4, uu).Value = CDbl(Format(Val(data_row1("trem35") * data_row1("sub2")), countn))
                                DataGridView1.Rows(uu).Cells("Column15").Value = waer(ComboBox1.Text, Val(data_row1("trem41")), Val(data_row1("trem42")), Val(data_row1("trem43")), Val(data_row1("trem44")), Val(data_row1("trem45")), Val(data_row1("trem46")), Val(data_row1("trem47")), Val(data_row1("trem48")), Val(data_row1("trem49")), Val(data_row1("trem50")), Val(data_row1("trem51")), Val(data_row1("trem52")), Val(data_row1("trem53")), Val(data_row1("trem54")), Val(data_row1("trem55")), Val(data_row1("trem71")), Val(data_row1("trem72")), Val(data_row1("trem73")), Val(data_row1("trem74")), Val(data_row1("trem75")), Val(data_row1("trem76")), Val(data_row1("trem77")), Val(data_row1("trem78")), Val(data_row1("trem79")), Val(data_row1("trem80")), Val(data_row1("trem81")), Val(data_row1("trem82")), Val(data_row1("trem83")), Val(data_row1("trem84")), Val(data_row1("trem85")), Val(data_row1("trem86")), Val(data_row1("trem87")), Val(data_row1("trem88")), Val(data_row1("trem89")), Val(data_row1("trem90")))
                                DataGridView1.Rows(uu).Cells("Column16").Value = wer_hous_l(data_row1("mnumber"), ComboBox1.Text)
                                DataGridView1.Rows(uu).Cells("Column7").Value = data_row1("trem34")
                                DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("ulimit")
                                DataGridView1.Rows(uu).Cells("Column10").Value = data_row1("unite1")
                                DataGridView1.Rows(uu).Cells("Column11").Value = data_row1("unite2")
                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("sub1")
                                DataGridView1.Rows(uu).Cells("Column13").Value = data_row1("unite3")
                                DataGridView1.Rows(uu).Cells("Column14").Value = data_row1("sub2")
                            Else
                                ' The code is matched as a substring. A percent sign or underscore
                                ' in the typed text also acts as a LIKE wildcard.
                                strSQL1 = "select * from treetable1 where mnumber like '%' + @kod + '%' and mchek = 1 "
                                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@kod", rd)
                                data_set1 = New DataSet
                                data_adapter1.Fill(data_set1)
                                Rows2 = data_set1.Tables(0).Rows.Count - 1
                                ' A single contains-match on mnumber is taken as the item even if
                                ' the fragment also appears in other items' trem10 or trem11.
                                ' Those columns are searched only when no mnumber value contains
                                ' the fragment at all.
                                If Rows2 = 0 Then
                                    data_row1 = data_set1.Tables(0).Rows(Rows2)
                                    ' A contains-match writes the full matching code back into
                                    ' column 0, replacing the fragment the user typed.
                                    DataGridView1.Item(0, uu).Value = data_row1("mnumber")
                                    DataGridView1.Item(1, uu).Value = data_row1("mname")
                                    With CType(Me.DataGridView1.Rows(uu).Cells("Column3"), DataGridViewComboBoxCell)
                                        .Items.Clear()
                                        .Items.Add(data_row1("unite1"))
                                        If data_row1("unite2") <> "" Then
                                            .Items.Add(data_row1("unite2"))
                                        End If
                                        If data_row1("unite3") <> "" Then
                                            .Items.Add(data_row1("unite3"))
                                        End If
                                        .Dispose()
                                        ' Like the exact mnumber match, a contains-match on
                                        ' mnumber selects unite1 and uses trem35 without a factor
                                        ' for the price below.
                                        .Value = data_row1("unite1")
                                    End With
                                    If Val(DataGridView1.Item(4, uu).Value) < 1 Then DataGridView1.Item(4, uu).Value = CDbl(Format(Val(data_row1("trem35")), countn))
                                    DataGridView1.Rows(uu).Cells("Column15").Value = waer(ComboBox1.Text, Val(data_row1("trem41")), Val(data_row1("trem42")), Val(data_row1("trem43")), Val(data_row1("trem44")), Val(data_row1("trem45")), Val(data_row1("trem46")), Val(data_row1("trem47")), Val(data_row1("trem48")), Val(data_row1("trem49")), Val(data_row1("trem50")), Val(data_row1("trem51")), Val(data_row1("trem52")), Val(data_row1("trem53")), Val(data_row1("trem54")), Val(data_row1("trem55")), Val(data_row1("trem71")), Val(data_row1("trem72")), Val(data_row1("trem73")), Val(data_row1("trem74")), Val(data_row1("trem75")), Val(data_row1("trem76")), Val(data_row1("trem77")), Val(data_row1("trem78")), Val(data_row1("trem79")), Val(data_row1("trem80")), Val(data_row1("trem81")), Val(data_row1("trem82")), Val(data_row1("trem83")), Val(data_row1("trem84")), Val(data_row1("trem85")), Val(data_row1("trem86")), Val(data_row1("trem87")), Val(data_row1("trem88")), Val(data_row1("trem89")), Val(data_row1("trem90")))
                                    DataGridView1.Rows(uu).Cells("Column16").Value = wer_hous_l(data_row1("mnumber"), ComboBox1.Text)
                                    DataGridView1.Rows(uu).Cells("Column7").Value = data_row1("trem34")
                                    DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("ulimit")
                                    DataGridView1.Rows(uu).Cells("Column10").Value = data_row1("unite1")
                                    DataGridView1.Rows(uu).Cells("Column11").Value = data_row1("unite2")
                                    DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("sub1")
                                    DataGridView1.Rows(uu).Cells("Column13").Value = data_row1("unite3")
                                    DataGridView1.Rows(uu).Cells("Column14").Value = data_row1("sub2")
                                ElseIf Rows2 > 0 Then
                                    ' The panel path stores the edited row index and disables the
                                    ' grid so no other cell can be edited while the panel is open.
                                    ' It then centres the panel and seeds TextBox10 with the typed
                                    ' text. Exit Sub means the line total and document sum are not
                                    ' recalculated on this path.
                                    mow_data1_row = ron
                                    DataGridView1.Enabled = False
                                    GroupBox3.Visible = True
                                    GroupBox3.BringToFront()
                                    ' Centring subtracts half the panel size from half the form
                                    ' size. A 600-high form and a 200-high panel give Top = 200.
                                    ' The Double result is rounded when assigned to the Integer
                                    ' property.
                                    GroupBox3.Top = Me.Height / 2 - GroupBox3.Height / 2
                                    GroupBox3.Left = Me.Width / 2 - GroupBox3.Width / 2
                                    ' Selecting the panel and then TextBox10 leaves the keyboard
                                    ' focus in the search box while the grid is disabled.
                                    GroupBox3.Select()
                                    TextBox10.Select()
                                    ' TextBox10 is filled after it takes focus, so the search
                                    ' starts from the text the user typed.
                                    TextBox10.Text = rd
                                    Exit Sub
                                ElseIf Rows2 < 0 Then
                                    strSQL1 = "select * from treetable1 where trem10 like '%' + @kod + '%' and mchek = 1"
                                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@kod", rd)
                                    data_set1 = New DataSet
                                    data_adapter1.Fill(data_set1)
                                    Rows2 = data_set1.Tables(0).Rows.Count - 1
                                    If Rows2 = 0 Then
                                        data_row1 = data_set1.Tables(0).Rows(Rows2)
                                        ' Column 0 gets the trem10 value, the column that matched,
                                        ' not mnumber.
                                        DataGridView1.Item(0, uu).Value = data_row1("trem10")
                                        DataGridView1.Item(1, uu).Value = data_row1("mname")
                                        With CType(Me.DataGridView1.Rows(uu).Cells("Column3"), DataGridViewComboBoxCell)
                                            .Items.Clear()
                                            .Items.Add(data_row1("unite1"))
                                            If data_row1("unite2") <> "" Then
                                                .Items.Add(data_row1("unite2"))
                                            End If
                                            If data_row1("unite3") <> "" Then
                                                .Items.Add(data_row1("unite3"))
                                            End If
                                            .Dispose()
                                            ' The trem10 contains-match mirrors the exact trem10
                                            ' branch: unite2 is selected, and the price on the
                                            ' next line is trem35 times sub1.
                                            .Value = data_row1("unite2")
                                        End With
                                        If Val(DataGridView1.Item(4, uu).Value) < 1 Then DataGridView1.Item(4, uu).Value = CDbl(Format(Val(data_row1("trem35") * data_row1("sub1")), countn))
                                        DataGridView1.Rows(uu).Cells("Column15").Value = waer(ComboBox1.Text, Val(data_row1("trem41")), Val(data_row1("trem42")), Val(data_row1("trem43")), Val(data_row1("trem44")), Val(data_row1("trem45")), Val(data_row1("trem46")), Val(data_row1("trem47")), Val(data_row1("trem48")), Val(data_row1("trem49")), Val(data_row1("trem50")), Val(data_row1("trem51")), Val(data_row1("trem52")), Val(data_row1("trem53")), Val(data_row1("trem54")), Val(data_row1("trem55")), Val(data_row1("trem71")), Val(data_row1("trem72")), Val(data_row1("trem73")), Val(data_row1("trem74")), Val(data_row1("trem75")), Val(data_row1("trem76")), Val(data_row1("trem77")), Val(data_row1("trem78")), Val(data_row1("trem79")), Val(data_row1("trem80")), Val(data_row1("trem81")), Val(data_row1("trem82")), Val(data_row1("trem83")), Val(data_row1("trem84")), Val(data_row1("trem85")), Val(data_row1("trem86")), Val(data_row1("trem87")), Val(data_row1("trem88")), Val(data_row1("trem89")), Val(data_row1("trem90")))
                                        DataGridView1.Rows(uu).Cells("Column16").Value = wer_hous_l(data_row1("mnumber"), ComboBox1.Text)
                                        DataGridView1.Rows(uu).Cells("Column7").Value = data_row1("trem34")
                                        DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("ulimit")
                                        DataGridView1.Rows(uu).Cells("Column10").Value = data_row1("unite1")
                                        DataGridView1.Rows(uu).Cells("Column11").Value = data_row1("unite2")
                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("sub1")
                                        DataGridView1.Rows(uu).Cells("Column13").Value = data_row1("unite3")
                                        DataGridView1.Rows(uu).Cells("Column14").Value = data_row1("sub2")
                                    ElseIf Rows2 > 0 Then
                                        mow_data1_row = ron
                                        DataGridView1.Enabled = False
                                        GroupBox3.Visible = True
                                        GroupBox3.BringToFront()
                                        GroupBox3.Top = Me.Height / 2 - GroupBox3.Height / 2
                                        GroupBox3.Left = Me.Width / 2 - GroupBox3.Width / 2
                                        GroupBox3.Select()
                                        TextBox10.Select()
                                        TextBox10.Text = rd
                                        Exit Sub
                                    ElseIf Rows2 < 0 Then
                                        strSQL1 = "select * from treetable1 where trem11 like '%' + @kod + '%' and mchek = 1 "
                                        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                        data_adapter1.SelectCommand.Parameters.AddWithValue("@kod", rd)
                                        data_set1 = New DataSet
                                        data_adapter1.Fill(data_set1)
                                        Rows2 = data_set1.Tables(0).Rows.Count - 1
                                        If Rows2 = 0 Then
                                            data_row1 = data_set1.Tables(0).Rows(Rows2)
                                            ' Column 0 gets the trem11 value, the column that
                                            ' matched.
                                            DataGridView1.Item(0, uu).Value = data_row1("trem11")
                                            DataGridView1.Item(1, uu).Value = data_row1("mname")
                                            With CType(Me.DataGridView1.Rows(uu).Cells("Column3"), DataGridViewComboBoxCell)
                                                .Items.Clear()
                                                .Items.Add(data_row1("unite1"))
                                                If data_row1("unite2") <> "" Then
                                                    .Items.Add(data_row1("unite2"))
                                                End If
                                                If data_row1("unite3") <> "" Then
                                                    .Items.Add(data_row1("unite3"))
                                                End If
                                                .Dispose()
                                                ' Selecting unite3 here, with the sub2 factor on the
                                                ' next line, mirrors the exact trem11 branch.
                                                .Value = data_row1("unite3")
                                            End With
                                            If Val(DataGridView1.Item(4, uu).Value) < 1 Then DataGridView1.Item(4, uu).Value = CDbl(Format(Val(data_row1("trem35") * data_row1("sub2")), countn))
                                            DataGridView1.Rows(uu).Cells("Column15").Value = waer(ComboBox1.Text, Val(data_row1("trem41")), Val(data_row1("trem42")), Val(data_row1("trem43")), Val(data_row1("trem44")), Val(data_row1("trem45")), Val(data_row1("trem46")), Val(data_row1("trem47")), Val(data_row1("trem48")), Val(data_row1("trem49")), Val(data_row1("trem50")), Val(data_row1("trem51")), Val(data_row1("trem52")), Val(data_row1("trem53")), Val(data_row1("trem54")), Val(data_row1("trem55")), Val(data_row1("trem71")), Val(data_row1("trem72")), Val(data_row1("trem73")), Val(data_row1("trem74")), Val(data_row1("trem75")), Val(data_row1("trem76")), Val(data_row1("trem77")), Val(data_row1("trem78")), Val(data_row1("trem79")), Val(data_row1("trem80")), Val(data_row1("trem81")), Val(data_row1("trem82")), Val(data_row1("trem83")), Val(data_row1("trem84")), Val(data_row1("trem85")), Val(data_row1("trem86")), Val(data_row1("trem87")), Val(data_row1("trem88")), Val(data_row1("trem89")), Val(data_row1("trem90")))
                                            DataGridView1.Rows(uu).Cells("Column16").Value = wer_hous_l(data_row1("mnumber"), ComboBox1.Text)
                                            DataGridView1.Rows(uu).Cells("Column7").Value = data_row1("trem34")
                                            DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("ulimit")
                                            DataGridView1.Rows(uu).Cells("Column10").Value = data_row1("unite1")
                                            DataGridView1.Rows(uu).Cells("Column11").Value = data_row1("unite2")
                                            DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("sub1")
                                            DataGridView1.Rows(uu).Cells("Column13").Value = data_row1("unite3")
                                            DataGridView1.Rows(uu).Cells("Column14").Value = data_row1("sub2")
                                        ElseIf Not Rows2 = 0 Then
                                            mow_data1_row = ron
                                            DataGridView1.Enabled = False
                                            GroupBox3.Visible = True
                                            GroupBox3.BringToFront()
                                            GroupBox3.Top = Me.Height / 2 - GroupBox3.Height / 2
                                            GroupBox3.Left = Me.Width / 2 - GroupBox3.Width / 2
                                            GroupBox3.Select()
                                            TextBox10.Select()
                                            TextBox10.Text = rd
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                Else
                    ' An empty code cell also opens the search panel, with an empty search text.
                    mow_data1_row = ron
                    DataGridView1.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    GroupBox3.Top = Me.Height / 2 - GroupBox3.Height / 2
                    GroupBox3.Left = Me.Width / 2 - GroupBox3.Width / 2
                    GroupBox3.Select()
                    TextBox10.Select()
                    TextBox10.Text = rd
                    Exit Sub

                End If
            ElseIf zx = 1 Then

                ' The name column tries an exact mname match, then a contains-match. Exactly one
                ' row fills the row, including the code in column 0. No match or several matches
                ' open the search panel with the typed name.
                If nd <> "" Then
                    ' The name lookups bind nd to @ad. Like the code lookups, this exact test
                    ' considers only mchek = 1 items.
                    strSQL1 = "select * from treetable1 where mchek = 1 and mname = @ad "
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@ad", nd)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    Rows2 = data_set1.Tables(0).Rows.Count - 1
                    ' An exact name match fills column 0 with mnumber, selects unite1 and uses the
                    ' unscaled trem35 price. The name-side branches never use sub1 or sub2.
                    If Rows2 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(Rows2)
                        DataGridView1.Item(0, uu).Value = data_row1("mnumber")
                        DataGridView1.Item(1, uu).Value = data_row1("mname")
                        With CType(Me.DataGridView1.Rows(uu).Cells("Column3"), DataGridViewComboBoxCell)
                            .Items.Clear()
                            .Items.Add(data_row1("unite1"))
                            If data_row1("unite2") <> "" Then
                                .Items.Add(data_row1("unite2"))
                            End If
                            If data_row1("unite3") <> "" Then
                                .Items.Add(data_row1("unite3"))
                            End If
                            .Dispose()
                            .Value = data_row1("unite1")
                        End With
                        If Val(DataGridView1.Item(4, uu).Value) < 1 Then DataGridView1.Item(4, uu).Value = CDbl(Format(Val(data_row1("trem35")), countn))
                        DataGridView1.Rows(uu).Cells("Column15").Value = waer(ComboBox1.Text, Val(data_row1("trem41")), Val(data_row1("trem42")), Val(data_row1("trem43")), Val(data_row1("trem44")), Val(data_row1("trem45")), Val(data_row1("trem46")), Val(data_row1("trem47")), Val(data_row1("trem48")), Val(data_row1("trem49")), Val(data_row1("trem50")), Val(data_row1("trem51")), Val(data_row1("trem52")), Val(data_row1("trem53")), Val(data_row1("trem54")), Val(data_row1("trem55")), Val(data_row1("trem71")), Val(data_row1("trem72")), Val(data_row1("trem73")), Val(data_row1("trem74")), Val(data_row1("trem75")), Val(data_row1("trem76")), Val(data_row1("trem77")), Val(data_row1("trem78")), Val(data_row1("trem79")), Val(data_row1("trem80")), Val(data_row1("trem81")), Val(data_row1("trem82")), Val(data_row1("trem83")), Val(data_row1("trem84")), Val(data_row1("trem85")), Val(data_row1("trem86")), Val(data_row1("trem87")), Val(data_row1("trem88")), Val(data_row1("trem89")), Val(data_row1("trem90")))
                        DataGridView1.Rows(uu).Cells("Column16").Value = wer_hous_l(data_row1("mnumber"), ComboBox1.Text)
                        DataGridView1.Rows(uu).Cells("Column7").Value = data_row1("trem34")
                        DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("ulimit")
                        DataGridView1.Rows(uu).Cells("Column10").Value = data_row1("unite1")
                        DataGridView1.Rows(uu).Cells("Column11").Value = data_row1("unite2")
                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("sub1")
                        DataGridView1.Rows(uu).Cells("Column13").Value = data_row1("unite3")
                        DataGridView1.Rows(uu).Cells("Column14").Value = data_row1("sub2")
                    Else
                        strSQL1 = "select * from treetable1 where mname like '%' + @ad + '%' and mchek = 1 "
                        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@ad", nd)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        Rows2 = data_set1.Tables(0).Rows.Count - 1
                        ' A single contains-match replaces the typed fragment in column 1 with the
                        ' full stored name and fills the code column from mnumber.
                        If Rows2 = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(Rows2)
                            DataGridView1.Item(0, uu).Value = data_row1("mnumber")
                            DataGridView1.Item(1, uu).Value = data_row1("mname")
                            With CType(Me.DataGridView1.Rows(uu).Cells("Column3"), DataGridViewComboBoxCell)
                                .Items.Clear()
                                .Items.Add(data_row1("unite1"))
                                If data_row1("unite2") <> "" Then
                                    .Items.Add(data_row1("unite2"))
                                End If
                                If data_row1("unite3") <> "" Then
                                    .Items.Add(data_row1("unite3"))
                                End If
                                .Dispose()
                                .Value = data_row1("unite1")
                            End With
                            If Val(DataGridView1.Item(4, uu).Value) < 1 Then DataGridView1.Item(4, uu).Value = CDbl(Format(Val(data_row1("trem35")), countn))
                            DataGridView1.Rows(uu).Cells("Column15").Value = waer(ComboBox1.Text, Val(data_row1("trem41")), Val(data_row1("trem42")), Val(data_row1("trem43")), Val(data_row1("trem44")), Val(data_row1("trem45")), Val(data_row1("trem46")), Val(data_row1("trem47")), Val(data_row1("trem48")), Val(data_row1("trem49")), Val(data_row1("trem50")), Val(data_row1("trem51")), Val(data_row1("trem52")), Val(data_row1("trem53")), Val(data_row1("trem54")), Val(data_row1("trem55")), Val(data_row1("trem71")), Val(data_row1("trem72")), Val(data_row1("trem73")), Val(data_row1("trem74")), Val(data_row1("trem75")), Val(data_row1("trem76")), Val(data_row1("trem77")), Val(data_row1("trem78")), Val(data_row1("trem79")), Val(data_row1("trem80")), Val(data_row1("trem81")), Val(data_row1("trem82")), Val(data_row1("trem83")), Val(data_row1("trem84")), Val(data_row1("trem85")), Val(data_row1("trem86")), Val(data_row1("trem87")), Val(data_row1("trem88")), Val(data_row1("trem89")), Val(data_row1("trem90")))
                            DataGridView1.Rows(uu).Cells("Column16").Value = wer_hous_l(data_row1("mnumber"), ComboBox1.Text)
                            DataGridView1.Rows(uu).Cells("Column7").Value = data_row1("trem34")
                            DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("ulimit")
                            DataGridView1.Rows(uu).Cells("Column10").Value = data_row1("unite1")
                            DataGridView1.Rows(uu).Cells("Column11").Value = data_row1("unite2")
                            DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("sub1")
                            DataGridView1.Rows(uu).Cells("Column13").Value = data_row1("unite3")
                            DataGridView1.Rows(uu).Cells("Column14").Value = data_row1("sub2")
                        ElseIf Not Rows2 = 0 Then
                            mow_data1_row = ron
                            DataGridView1.Enabled = False
                            GroupBox3.Visible = True
                            GroupBox3.BringToFront()
                            GroupBox3.Top = Me.Height / 2 - GroupBox3.Height / 2
                            GroupBox3.Left = Me.Width / 2 - GroupBox3.Width / 2
                            GroupBox3.Select()
                            TextBox10.Select()
                            TextBox10.Text = nd
                            Exit Sub
                        End If
                    End If
                Else
                    ' An empty name cell opens the search panel with an empty search text.
                    mow_data1_row = ron
                    DataGridView1.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    GroupBox3.Top = Me.Height / 2 - GroupBox3.Height / 2
                    GroupBox3.Left = Me.Width / 2 - GroupBox3.Width / 2
                    GroupBox3.Select()
                    TextBox10.Select()
                    TextBox10.Text = nd
                    Exit Sub
                End If
            End If
11:
            ' Only the filling branches, and edits outside columns 0 and 1, reach this point.
            ' Every search-panel path has already exited, so the row's total is not updated while
            ' the panel is open.
            Dim i As Integer

            ' The line total is quantity times price, rounded through the countn format. For
            ' example, 3 × 2.5 with a format of "0.00" stores 7.5 in column 5.
            Dim s As Decimal = (Val(DataGridView1.Item(2, uu).Value) * Val(DataGridView1.Item(4, uu).Value))
            ' Format turns s into text using countn, and CDbl parses it back, rounding to the
            ' format's decimals before the value returns to the Decimal s. With countn "0.00",
            ' 7.456 becomes 7.46.
            s = CDbl(Format(s, countn))

            ' Column 5 receives the rounded total. The loop below reads it back with CDec, so this
            ' row counts at its rounded value.
            DataGridView1.Item(5, uu).Value = s
            ' gog starts at 0. If cr11 is below 0 the loop does not run, and Label15 shows 0.
            Dim gog As Decimal = 0
            Dim fg As Decimal
            ' The document sum walks rows 0 to cr11 inclusive, so cr11 has to be the last row
            ' index to read. A column 5 value that CDec cannot convert throws. It lands in the
            ' message box below and leaves Label15 unchanged.
            For i = 0 To cr11
                ' CDec of a cell with no value gives 0, so blank rows add nothing. The running sum
                ' is kept as a Decimal.
                fg = CDec(DataGridView1.Rows(i).Cells(5).Value)
                gog = gog + fg
            Next
            ' The sum is formatted with countn and parsed back, so Label15 shows it rounded to
            ' that format.
            Label15.Text = CStr(CDbl(gog.ToString(countn)))
            ' refdata runs only after Label15 has been updated. An exception while summing skips
            ' it.
            refdata()
        Catch er As Exception
            ' Every failure in the handler ends here, whether it comes from a grid cast, a
            ' database query or a conversion. Cells already written stay as they are, and nothing
            ' is rolled back.
            MsgBox(er.Message, MsgBoxStyle.Exclamation, "DorroRio - A2126")
        End Try
    End Sub

End Class
