' Keeps four data grids on the form consistent while the user edits them. It clamps quantities and
' amounts, recomputes column totals into labels, and resolves typed account entries against
' treetable in the database. The lap_ routines store the extent of each grid's filled rows in the
' shared fields cr13 and cr14. The DataGridView3 edit handler refreshes cr13 before it sums up to
' that index. If an account lookup does not yield exactly one row, a search panel opens and the
' grid stays disabled. Deleting rows or entering a tab re-colours and renumbers the grid involved.
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On entering a cell, the current row is repaired first. A negative column 2 becomes 1,
    ''' negative columns 4 and 5 become 0, and an empty column 6 takes ComboBox2's text. Then column
    ''' 5 of every row is summed into Label10.
    ''' </summary>
    Private Sub DataGridView4_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellEnter
        Try

            Dim ss As String
            Dim ssm As Integer
            Dim total As Decimal
            ' The row index passes through a String and back to an Integer by implicit conversion,
            ' so ssm ends as the plain index.
            ss = DataGridView4.CurrentRow.Index
            ssm = ss.ToString
            If Val(DataGridView4.Item(2, ssm).Value) < 0 Then DataGridView4.Item(2, ssm).Value = 1
            If Val(DataGridView4.Item(4, ssm).Value) < 0 Then DataGridView4.Item(4, ssm).Value = 0
            If Val(DataGridView4.Item(5, ssm).Value) < 0 Then DataGridView4.Item(5, ssm).Value = 0
            If DataGridView4.Item(6, ssm).Value = "" Then DataGridView4.Item(6, ssm).Value = ComboBox2.Text
            ss = DataGridView4.RowCount
            Dim v As Integer
            v = ss.ToString
            total = CDec(0)
            For gh As Integer = 0 To v - 1
                total = total + Val(DataGridView4.Item(5, gh).Value)
            Next
            ' Only a non-zero total is run through Format with the shared format string count and
            ' converted back to Decimal. Zero skips formatting.
            If total <> 0 Then
                total = Format(total, count)
            Else
                total = CDec(0)
            End If
            Label10.Text = total
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2182")
        End Try
    End Sub

    ''' <summary>
    ''' The button repeats ListBox3's double-click behaviour.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ListBox3_DoubleClick(sender, e)

    End Sub

    ''' <summary>
    ''' Counts rows from the top until the first row whose cells 0 and 1 are both empty, leaving
    ''' cr13 as the index of the last filled row. For example, with rows 0 and 1 filled and row 2
    ''' empty, cr13 ends at 1. An empty first row gives -1. A cell holding Nothing compares equal to
    ''' "" in VB, so unset cells count as empty.
    ''' </summary>
    Sub lap_datagridveiw3()
        Try
            cr13 = -1
            Dim k As Integer
            Dim str1, str2 As String
            k = 0
lop11:
            str1 = DataGridView3.Rows(k).Cells(0).Value
            str2 = DataGridView3.Rows(k).Cells(1).Value
            If str1 = "" And str2 = "" Then
                GoTo lop12
            Else
                cr13 = cr13 + 1
            End If
            k = k + 1
            ' Reading past the last row throws, and the empty Catch swallows it, so cr13 keeps the
            ' count reached so far. The 10,000,000 cap also ends the loop.
            If k > 10000000 Then
                GoTo lop12
            End If
            GoTo lop11
lop12:
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same scan as lap_datagridveiw3, applied to DataGridView4 and stored in cr14.
    ''' </summary>
    Sub lap_datagridveiw4()
        Try
            cr14 = -1
            Dim k As Integer
            Dim str1, str2 As String
            k = 0
lop11:
            str1 = DataGridView4.Rows(k).Cells(0).Value
            str2 = DataGridView4.Rows(k).Cells(1).Value
            If str1 = "" And str2 = "" Then
                GoTo lop12
            Else
                cr14 = cr14 + 1
            End If
            k = k + 1
            If k > 10000000 Then
                GoTo lop12
            End If
            GoTo lop11
lop12:
        Catch ex As Exception
        End Try
    End Sub


    Private Sub DataGridView3_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEndEdit
        Try
            ' cr13 must be current before the column-2 total further down, since that loop stops
            ' at cr13.
            lap_datagridveiw3()
            Dim kk As Integer = DataGridView3.CurrentCell.ColumnIndex
            Dim ss As String
            ss = DataGridView3.CurrentRow.Index
            uu2 = ss.ToString
            If kk = 0 Or kk = 1 Or kk = 2 Then
                ' Column 0 is forced to a number, and column 1 is kept at 1 or more.
                DataGridView3.Item(0, uu2).Value = Val(DataGridView3.Item(0, uu2).Value)
                If Val(DataGridView3.Item(1, uu2).Value) < 1 Then
                    DataGridView3.Item(1, uu2).Value = 1
                Else
                    DataGridView3.Item(1, uu2).Value = Val(DataGridView3.Item(1, uu2).Value)
                End If
                If Val(DataGridView3.Item(1, uu2).Value) < 1 Then DataGridView3.Item(1, uu2).Value = 1
                ' chh3 picks the mode. With 0, column 2 = column 0 × column 1, for example 25 × 4
                ' = 100. With 1, columns 0 and 2 both get Label15 × column 1 / 100, formatted with
                ' countn, for example 200 × 5 / 100 = 10.
                If chh3 = 0 Then
                    klfa = Val(DataGridView3.Item(0, uu2).Value) * Val(DataGridView3.Item(1, uu2).Value)
                    DataGridView3.Item(2, uu2).Value = klfa
                ElseIf chh3 = 1 Then
                    klfa = Val(Label15.Text) * Val(DataGridView3.Item(1, uu2).Value) / 100
                    klfa = klfa.ToString(countn)
                    DataGridView3.Item(0, uu2).Value = klfa
                    DataGridView3.Item(2, uu2).Value = klfa
                End If
            End If
            Dim com As String
            com = DataGridView3.Item(3, uu2).Value
            If kk = 3 Then
                ' Editing column 3 resolves the typed text in up to three searches. Each search
                ' accepts a result only when exactly one row comes back (kk1 = 0). Zero or several
                ' rows fall through to the next search. This first search is an exact match on
                ' acom.
                strSQL1 = "select * from treetable where cchek <> 2 and acom = @com "
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@com", If(com, ""))
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 = 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    DataGridView3.Item(3, uu2).Value = data_row1("acom")
                    DataGridView3.Focus()
                Else
                    ' AND binds tighter than OR here, so both the aname branch and the anumber
                    ' branch exclude cchek = 2.
                    strSQL1 = "select * from treetable where cchek <> 2 AND aname = @com or cchek <> 2 AND anumber = @com "
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@com", If(com, ""))
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    If kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)
                        DataGridView3.Item(3, uu2).Value = data_row1("acom")
                    Else
                        ' The last search is a substring match on acom, ordered by fraction.
                        strSQL1 = "select * from treetable where cchek <> 2 and acom like '%' + @com + '%' order by fraction "
                        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@com", If(com, ""))
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        kk1 = data_set1.Tables(0).Rows.Count - 1
                        If kk1 = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(kk1)
                            DataGridView3.Item(3, uu2).Value = data_row1("acom")
                        Else
                            ' Nothing matched uniquely, so GroupBox2 is centred on the form. The
                            ' grid is disabled and TextBox7 is prefilled with the typed text, with
                            ' the caret at its end, so the search can continue there.
                            GroupBox2.Top = Me.Height / 2 - GroupBox2.Height / 2
                            GroupBox2.Left = Me.Width / 2 - GroupBox2.Width / 2
                            DataGridView3.Enabled = False

                            GroupBox2.Visible = True
                            GroupBox2.BringToFront()
                            GroupBox2.Focus()
                            GroupBox2.Select()

                            TextBox7.Text = com
                            TextBox7.Select()
                            TextBox7.Focus()
                            TextBox7.SelectionStart = TextBox7.Text.Length
                            TextBox7.SelectionLength = 0
                        End If
                    End If
                End If
            End If
            ' Sums column 2 from row 0 through row cr13 into Label13. When cr13 is -1, the loop
            ' does not run and the total shows 0.
            Dim h As Integer
            Dim l As Decimal
            Dim tt As Decimal = 0
            h = cr13
            Dim i As Integer
            For i = 0 To h
                l = DataGridView3.Rows(i).Cells(2).Value
                tt = tt + l
            Next i
            Label13.Text = tt
            ' refdata runs after the total, once per edit.
            refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2127")
        End Try
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ListBox6_DoubleClick(sender, e)
    End Sub

    ''' <summary>
    ''' After a user deletes rows, the grid is re-coloured and its row numbers reassigned. The
    ''' handlers for the other three grids do the same.
    ''' </summary>
    Private Sub DataGridView1_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DataGridView1.UserDeletedRow
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub DataGridView2_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DataGridView2.UserDeletedRow
        coloring_rows_DataGridView(DataGridView2)
        AutoNumberDataGridRows(DataGridView2)
    End Sub

    Private Sub DataGridView3_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DataGridView3.UserDeletedRow
        coloring_rows_DataGridView(DataGridView3)
        AutoNumberDataGridRows(DataGridView3)
    End Sub

    Private Sub DataGridView4_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DataGridView4.UserDeletedRow
        coloring_rows_DataGridView(DataGridView4)
        AutoNumberDataGridRows(DataGridView4)
    End Sub

    ''' <summary>
    ''' Entering a tab refreshes the colouring and numbering of that tab's grid.
    ''' </summary>
    Private Sub TabPage2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.Enter
        coloring_rows_DataGridView(DataGridView2)
        AutoNumberDataGridRows(DataGridView2)
    End Sub

    Private Sub TabPage3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage3.Enter
        coloring_rows_DataGridView(DataGridView3)
        AutoNumberDataGridRows(DataGridView3)
    End Sub

    Private Sub TabPage4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.Enter
        coloring_rows_DataGridView(DataGridView4)
        AutoNumberDataGridRows(DataGridView4)
    End Sub

    ''' <summary>
    ''' Each time GroupBox3 becomes visible, ComboBox5 is rebuilt from treetable1 rows with mchek =
    ''' 3, ordered by mfraction, with a blank first entry. If there are no rows, the exit leaves the
    ''' combo cleared without the blank entry.
    ''' </summary>
    Private Sub GroupBox3_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox3.VisibleChanged
        Try
            If GroupBox3.Visible Then
                ComboBox5.Items.Clear()
                strSQL1 = "select * from treetable1 where mchek = 3 order by mfraction asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter2.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 < 0 Then
                    Exit Sub
                End If
                ComboBox5.Items.Add(" ")
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ComboBox5.Items.Add(data_row1("mcom"))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2416")
        End Try
    End Sub

End Class
