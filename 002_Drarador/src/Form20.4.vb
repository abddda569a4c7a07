' Lets the user enter opening balances in DataGrid1, where column 0 is debit, column 1 is credit,
' column 2 is the account name and column 3 is a fixed description. Each time the current cell
' moves, DataGrid1_CurrentCellChanged prefills new rows, keeps debit and credit exclusive, rounds
' both amounts and checks typed account names against treetable. It then recomputes the totals and
' the balancing difference shown in the labels. The remaining handlers are hover-font effects and
' clicks, and each button repeats a label's click or hover handler so the same actions work from
' the keyboard. The fields new_acounts, xx and lin carry state between grid events, and
' Label49_Click turns off the ListBox5-driven behaviour by setting new_acounts.
Imports System.Data.SqlClient
Partial Public Class Form20
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Starts at 0 and becomes 1 only in Label49_Click. While it is 0, the handler shows the
    ''' GroupBox9 prompt past the end of ListBox5, fills names from ListBox5 and moves on to the
    ''' next row after a credit entry.
    ''' </summary>
    Dim new_acounts As Integer
    Dim lin As Integer
    ''' <summary>
    ''' Must be 0 for the ListBox5 name fill and for the move to the next row after column 1.
    ''' </summary>
    Dim last As Integer
    ''' <summary>
    ''' Must be 0 for the cell handler to set whether Label10 and MenuItem7 are enabled.
    ''' </summary>
    Dim first As Integer
    ''' <summary>
    ''' Set to 1 when the current row differs from yy, and cleared after a blank row has been
    ''' prefilled, so each row is prefilled once per entry.
    ''' </summary>
    Dim xx As Integer
    Dim yy As Integer
    ''' <summary>
    ''' Runs after every cell move, so it acts on the cell just entered: eso is the column now
    ''' current, and the values checked are the ones just typed in the neighbouring column.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(sender As Object, e As EventArgs) Handles DataGrid1.CurrentCellChanged
        Try
            ' A value of 2 makes the handler skip exactly one cell change, resetting the flag to
            ' 1.
            If dooo_20 = 2 Then
                dooo_20 = 1
                Return
            End If
            Dim eso As Integer
            eso = DataGrid1.CurrentCell.ColumnNumber
            Dim sSQL1 As String
            Dim name As String
            Dim RowIndex1 As Integer = DataGrid1.CurrentCell.RowNumber
            If yy <> RowIndex1 Then
                xx = 1
            End If
            ' Only applies when ListBox5 holds at least one account. Moving past its last index
            ' while new_acounts is 0 shows the GroupBox9 prompt instead of editing the row.
            If ListBox5.Items.Count > 0 Then
                If RowIndex1 > ListBox5.Items.Count - 1 And new_acounts = 0 Then
                    GroupBox9.Visible = True
                    GroupBox9.BringToFront()
                    Button1.Select()
                    Return
                End If
            End If
            Dim t1, t2 As Boolean
            t1 = False
            t2 = False
            If eso = 1 Then t1 = True
            If eso = 2 Then t2 = True
            ' A row past the first, with empty name and debit, is new: it gets zero amounts and
            ' the fixed description. While new_acounts and last are 0, it also gets the ListBox5
            ' entry with the same index. The Return skips totals for this move.
            If xx = 1 And RowIndex1 > 0 And DataGrid1.Item(RowIndex1, 2).ToString = "" And DataGrid1.Item(RowIndex1, 0).ToString = "" Then
                xx = 0
                DataGrid1.Item(RowIndex1, 0) = 0
                DataGrid1.Item(RowIndex1, 1) = 0
                DataGrid1.Item(RowIndex1, 3) = "رصيد افتتاحي"
                If last = 0 And new_acounts = 0 AndAlso RowIndex1 < ListBox5.Items.Count Then DataGrid1.Item(RowIndex1, 2) = ListBox5.Items(RowIndex1)
                Return
            End If
            If lin < RowIndex1 Then lin = RowIndex1
            ' Turns an empty debit into zero debit and credit on first entry into the row.
            If xx = 1 And DataGrid1.Item(RowIndex1, 0).ToString = "" Then DataGrid1.Item(RowIndex1, 0) = 0 : DataGrid1.Item(RowIndex1, 1) = 0
            ' Any text that Val reads as zero, such as blanks or non-numeric text, is rewritten as
            ' "0".
            If Val(DataGrid1.Item(RowIndex1, 0).ToString.Trim) = "0" Then DataGrid1.Item(RowIndex1, 0) = "0"
            If Val(DataGrid1.Item(RowIndex1, 1).ToString.Trim) = "0" Then DataGrid1.Item(RowIndex1, 1) = "0"
            If DataGrid1.Item(RowIndex1, 0).ToString <> "0" And DataGrid1.Item(RowIndex1, 0).ToString <> "" And t1 Then DataGrid1.Item(RowIndex1, 1) = "0"
            If DataGrid1.Item(RowIndex1, 1).ToString <> "0" And DataGrid1.Item(RowIndex1, 1).ToString <> "" And t2 Then DataGrid1.Item(RowIndex1, 0) = "0"
            If eso = 1 And DataGrid1.Item(RowIndex1, 0).ToString = "" Then DataGrid1.Item(RowIndex1, 0) = "0"
            If eso = 2 And DataGrid1.Item(RowIndex1, 1).ToString = "" Then DataGrid1.Item(RowIndex1, 1) = "0"
            ' Both amounts are rounded through the countn format and stored back as Double, so
            ' later sums use the rounded values.
            DataGrid1.Item(RowIndex1, 0) = CDbl(Format(Val(DataGrid1.Item(RowIndex1, 0).ToString.Trim), countn))
            DataGrid1.Item(RowIndex1, 1) = CDbl(Format(Val(DataGrid1.Item(RowIndex1, 1).ToString.Trim), countn))
            ' Jumps from the name column to column 0 of the next row, because ListBox5 has already
            ' filled the name. Assigning CurrentCell raises this handler again for the new cell.
            If eso = 2 And last = 0 And new_acounts = 0 Then DataGrid1.CurrentCell = New DataGridCell(RowIndex1 + 1, 0)
            ' Label10 and MenuItem7 are disabled whenever ufbonda is 0, demo is 1 or round_data is
            ' 2, and enabled otherwise.
            If lin >= 0 And first = 0 Then
                If ufbonda = 0 Or demo = 1 Or round_data = 2 Then
                    Label10.Enabled = False
                    MenuItem7.Enabled = False
                Else
                    Label10.Enabled = True
                    MenuItem7.Enabled = True
                End If
            End If

            ' When the user lands on the name column with text in it, the name is matched against
            ' treetable with a parameterized LIKE on both sides. Rows with cchek equal to 2 are
            ' excluded, and results are ordered by aname.
            If eso = 3 And DataGrid1.Item(RowIndex1, 2).ToString <> "" Then
                name = DataGrid1.Item(RowIndex1, 2).ToString
                Dim DS1 As New DataSet()
                sSQL1 = "select *" &
                    " from treetable" &
                        " where acom like @name " &
                 "AND cchek <> 2 order by aname asc"
                Try
                    Dim DA1 As New SqlDataAdapter(sSQL1, CSUD)
                    DA1.SelectCommand.Parameters.AddWithValue("@name", "%" & name & "%")
                    DA1.TableMappings.Add("Table", "treetable")
                    DA1.Fill(DS1)
                    Dim DT As DataTable
                    DT = DS1.Tables("treetable")
                    Dim dy1 As New DataView(DT)
                    ' cr1 is the row count minus one, so 0 means exactly one match and a negative
                    ' value means none.
                    Dim cr1 As Integer = DS1.Tables(0).Rows.Count - 1
                    ListBox1.Items.Clear()

                    Select Case cr1

                        ' A single match replaces the typed text with the full stored acom, so
                        ' typing part of a name completes it.
                        Case 0
                            data_row = DS1.Tables("treetable").Rows(cr1)
                            DataGrid1.Item(RowIndex1, 2) = data_row.Item("acom")
                            Return
                        ' With no match, the grid is locked and GroupBox2 opens with the typed
                        ' text selected in TextBox5. When uacounta is 0, Label12 and MenuItem5 are
                        ' disabled there.
                        Case Is < 0
                            DataGrid1.Enabled = False
                            GroupBox2.Visible = True
                            GroupBox2.BringToFront()
                            If uacounta = 0 Then
                                Label12.Enabled = False
                                MenuItem5.Enabled = False
                            End If
                            GroupBox2.Focus()
                            TextBox5.Text = name
                            TextBox5.Focus()
                            TextBox5.SelectAll()
                        ' With several matches, an exact match on acom is accepted as typed.
                        ' Otherwise every match is listed in ListBox1 and GroupBox2 opens with the
                        ' grid locked.
                        Case Else
                            For i = 0 To cr1
                                data_row = DS1.Tables("treetable").Rows(i)
                                If name = data_row.Item("acom") Then
                                    Return
                                Else
                                    ListBox1.Items.Add(data_row.Item("acom"))
                                End If
                            Next
                            DataGrid1.Enabled = False

                            GroupBox2.Visible = True
                            GroupBox2.BringToFront()
                            If uacounta = 0 Then
                                Label12.Enabled = False
                                MenuItem5.Enabled = False
                            End If
                            GroupBox2.Focus()
                            TextBox5.Text = name
                            TextBox5.Focus()
                    End Select
                    ' Every lookup path returns here, so totals are not recomputed on a move to
                    ' the name column unless the query throws.
                    Return
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2112")
                End Try
            End If
            Call lap_datagrid1()

            ' Sums debit into c and credit into d over rows 0 to cr11, with Val turning empty
            ' cells into 0.
            c = 0
            d = 0
            For i = 0 To cr11
                c += Val(DataGrid1.Item(i, 0).ToString)
                d += Val(DataGrid1.Item(i, 1).ToString)
            Next
            ' A total that is not positive is shown as 0.
            If c > 0 Then Label6.Text = CDbl(Format(c, countn)) Else Label6.Text = 0
            If d > 0 Then Label7.Text = CDbl(Format(d, countn)) Else Label7.Text = 0
            Dim t As Decimal
            t = c - d
            ' A difference within ±0.0026 counts as balanced, which absorbs rounding residue. For
            ' example, c = 1000 and d = 999.998 give t = 0.002, which becomes 0.
            If t < "0.0026" And t > "-0.0026" Then
                t = 0
            End If
            ' The difference goes on the smaller side. With c = 1000 and d = 900, t = 100 goes to
            ' Label9 and Label8 shows 0. A negative t is shown as a positive amount in Label8.
            If t > 0 Then
                Label9.Text = CDbl(Format(t, countn))
                Label8.Text = 0
            ElseIf t < 0 Then
                Label8.Text = Format(t, countn) * -1
                Label9.Text = 0
            Else
                Label8.Text = "00.00"
                Label9.Text = "00.00"
            End If
            ' Each side's total plus its balancing amount. In the example above, Label58 = 1000 +
            ' 0 and Label59 = 900 + 100, so both read 1000.
            Label58.Text = Val(Label6.Text) + Val(Label8.Text)
            Label59.Text = Val(Label7.Text) + Val(Label9.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2113")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Resets Label47's font through the Label48 hover handler, passing an unassigned
    ''' MouseEventArgs that the handler does not read, then hides GroupBox8.
    ''' </summary>
    Private Sub Label47_Click(sender As Object, e As EventArgs) Handles Label47.Click
        Dim i As MouseEventArgs
        Label48_MouseMove(sender, i)
        GroupBox8.Visible = False
    End Sub

    ''' <summary>
    ''' Hovering over Label47 enlarges it to bold underlined 14 point, and moving over Label48
    ''' restores 13 point regular.
    ''' </summary>
    Private Sub Label47_MouseMove(sender As Object, e As MouseEventArgs) Handles Label47.MouseMove
        Label47.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label48_MouseMove(sender As Object, e As MouseEventArgs) Handles Label48.MouseMove
        Label47.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Moves the cursor back one row to column 0 and then sets new_acounts to 1. Because the cell
    ''' move comes first, the handler it raises still runs with new_acounts at 0. After this, rows
    ''' beyond the ListBox5 entries can be edited without the GroupBox9 prompt.
    ''' </summary>
    Private Sub Label49_Click(sender As Object, e As EventArgs) Handles Label49.Click
        Dim n As MouseEventArgs
        Dim RowIndex As Integer = DataGrid1.CurrentCell.RowNumber
        DataGrid1.CurrentCell = New DataGridCell(RowIndex - 1, 0)
        Label51_MouseMove(sender, n)
        GroupBox9.Visible = False
        new_acounts = 1
    End Sub
    Private Sub Label49_MouseMove(sender As Object, e As MouseEventArgs) Handles Label49.MouseMove
        Label49.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label51_MouseMove(sender As Object, e As MouseEventArgs) Handles Label51.MouseMove
        Label49.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Button1, which gets focus when GroupBox9 opens, repeats the Label49 click.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call Label49_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Focus entering or leaving a button applies or removes the same font effect that hovering
    ''' gives its label.
    ''' </summary>
    Private Sub Button1_Enter(sender As Object, e As EventArgs) Handles Button1.Enter
        Dim i As MouseEventArgs
        Call Label49_MouseMove(sender, i)
    End Sub

    Private Sub Button1_Leave(sender As Object, e As EventArgs) Handles Button1.Leave
        Dim i As MouseEventArgs
        Call Label51_MouseMove(sender, i)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Call Label47_Click(sender, e)
    End Sub

    Private Sub Button2_Enter(sender As Object, e As EventArgs) Handles Button2.Enter
        Dim i As MouseEventArgs
        Call Label47_MouseMove(sender, i)
    End Sub

    Private Sub Button2_Leave(sender As Object, e As EventArgs) Handles Button2.Leave
        Dim i As MouseEventArgs
        Call Label48_MouseMove(sender, i)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Call Label43_Click(sender, e)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Call Label44_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The reset handler runs first, then the highlight for Label43, so its shared label is cleared
    ''' before the new one is highlighted.
    ''' </summary>
    Private Sub Button3_Enter(sender As Object, e As EventArgs) Handles Button3.Enter
        Dim i As MouseEventArgs
        Call Label45_MouseMove(sender, i)
        Call Label43_MouseMove(sender, i)
    End Sub

    Private Sub Button3_Leave(sender As Object, e As EventArgs) Handles Button3.Leave
        Dim i As MouseEventArgs
        Call Label45_MouseMove(sender, i)
    End Sub

    Private Sub Button4_Enter(sender As Object, e As EventArgs) Handles Button4.Enter
        Dim i As MouseEventArgs
        Call Label45_MouseMove(sender, i)
        Call Label44_MouseMove(sender, i)
    End Sub

    Private Sub Button4_Leave(sender As Object, e As EventArgs) Handles Button4.Leave
        Dim i As MouseEventArgs
        Call Label45_MouseMove(sender, i)
    End Sub

    ''' <summary>
    ''' Button5, Button6 and Button7 repeat the clicks on Label38, Label40 and Label39. On focus,
    ''' each clears the highlight through Label41's handler and then highlights its own label.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Call Label38_Click(sender, e)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Call Label40_Click(sender, e)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Call Label39_Click(sender, e)
    End Sub

    Private Sub Button5_Enter(sender As Object, e As EventArgs) Handles Button5.Enter
        Dim i As MouseEventArgs
        Call Label41_MouseMove(sender, i)
        Call Label38_MouseMove(sender, i)
    End Sub

    Private Sub Button5_Leave(sender As Object, e As EventArgs) Handles Button5.Leave
        Dim i As MouseEventArgs
        Call Label41_MouseMove(sender, i)
    End Sub

    Private Sub Button6_Enter(sender As Object, e As EventArgs) Handles Button6.Enter
        Dim i As MouseEventArgs
        Call Label41_MouseMove(sender, i)
        Call Label40_MouseMove(sender, i)
    End Sub

    Private Sub Button6_Leave(sender As Object, e As EventArgs) Handles Button6.Leave
        Dim i As MouseEventArgs
        Call Label41_MouseMove(sender, i)
    End Sub

    Private Sub Button7_Enter(sender As Object, e As EventArgs) Handles Button7.Enter
        Dim i As MouseEventArgs
        Call Label41_MouseMove(sender, i)
        Call Label39_MouseMove(sender, i)
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click

    End Sub

    Private Sub Button7_Leave(sender As Object, e As EventArgs) Handles Button7.Leave
        Dim i As MouseEventArgs
        Call Label41_MouseMove(sender, i)
    End Sub

    ''' <summary>
    ''' Button8 and Button9 follow the same pattern with Label34 and Label35, using Label36's
    ''' handler for the reset.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Call Label34_Click(sender, e)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Call Label35_Click(sender, e)
    End Sub

    Private Sub Button8_Enter(sender As Object, e As EventArgs) Handles Button8.Enter
        Dim i As MouseEventArgs
        Call Label36_MouseMove(sender, i)
        Call Label34_MouseMove(sender, i)
    End Sub

    Private Sub Button8_Leave(sender As Object, e As EventArgs) Handles Button8.Leave
        Dim i As MouseEventArgs
        Call Label36_MouseMove(sender, i)
    End Sub

    Private Sub Button9_Enter(sender As Object, e As EventArgs) Handles Button9.Enter
        Dim i As MouseEventArgs
        Call Label36_MouseMove(sender, i)
        Call Label35_MouseMove(sender, i)
    End Sub

    Private Sub Button9_Leave(sender As Object, e As EventArgs) Handles Button9.Leave
        Dim i As MouseEventArgs
        Call Label36_MouseMove(sender, i)
    End Sub

    ''' <summary>
    ''' Button10 repeats Label31's click and hover, and leaving it calls Label32's handler.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Call Label31_Click(sender, e)
    End Sub

    Private Sub Button10_Enter(sender As Object, e As EventArgs) Handles Button10.Enter
        Dim i As MouseEventArgs
        Call Label31_MouseMove(sender, i)
    End Sub

    Private Sub Button10_Leave(sender As Object, e As EventArgs) Handles Button10.Leave
        Dim i As MouseEventArgs
        Call Label32_MouseMove(sender, i)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Call Label28_Click(sender, e)
    End Sub

    Private Sub Button11_Enter(sender As Object, e As EventArgs) Handles Button11.Enter
        Dim i As MouseEventArgs
        Call Label28_MouseMove(sender, i)
    End Sub

    Private Sub Button11_Leave(sender As Object, e As EventArgs) Handles Button11.Leave
        Dim i As MouseEventArgs
        Call Label29_MouseMove(sender, i)
    End Sub

    ''' <summary>
    ''' Button12, Button13 and Button14 repeat the clicks on Label23, Label25 and Label24, using
    ''' Label26's handler for the reset.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Call Label23_Click(sender, e)
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Call Label25_Click(sender, e)
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Call Label24_Click(sender, e)
    End Sub

    Private Sub Button12_Enter(sender As Object, e As EventArgs) Handles Button12.Enter
        Dim i As MouseEventArgs
        Call Label26_MouseMove(sender, i)
        Call Label23_MouseMove(sender, i)
    End Sub

    Private Sub Button12_Leave(sender As Object, e As EventArgs) Handles Button12.Leave
        Dim i As MouseEventArgs
        Call Label26_MouseMove(sender, i)
    End Sub

    Private Sub Button13_Enter(sender As Object, e As EventArgs) Handles Button13.Enter
        Dim i As MouseEventArgs
        Call Label26_MouseMove(sender, i)
        Call Label25_MouseMove(sender, i)
    End Sub

    Private Sub Button13_Leave(sender As Object, e As EventArgs) Handles Button13.Leave
        Dim i As MouseEventArgs
        Call Label26_MouseMove(sender, i)
    End Sub

    Private Sub Button14_Enter(sender As Object, e As EventArgs) Handles Button14.Enter
        Dim i As MouseEventArgs
        Call Label26_MouseMove(sender, i)
        Call Label24_MouseMove(sender, i)
    End Sub

    Private Sub Button14_Leave(sender As Object, e As EventArgs) Handles Button14.Leave
        Dim i As MouseEventArgs
        Call Label26_MouseMove(sender, i)
    End Sub

    ''' <summary>
    ''' Button15 and Button16 repeat the clicks on Label20 and Label21, using Label22's handler for
    ''' the reset.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Call Label20_Click(sender, e)
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Call Label21_Click(sender, e)
    End Sub

    Private Sub Button15_Enter(sender As Object, e As EventArgs) Handles Button15.Enter
        Dim i As MouseEventArgs
        Call Label22_MouseMove(sender, i)
        Call Label20_MouseMove(sender, i)
    End Sub

    Private Sub Button15_Leave(sender As Object, e As EventArgs) Handles Button15.Leave
        Dim i As MouseEventArgs
        Call Label22_MouseMove(sender, i)
    End Sub

    Private Sub Button16_Enter(sender As Object, e As EventArgs) Handles Button16.Enter
        Dim i As MouseEventArgs
        Call Label22_MouseMove(sender, i)
        Call Label21_MouseMove(sender, i)
    End Sub

    Private Sub Button16_Leave(sender As Object, e As EventArgs) Handles Button16.Leave
        Dim i As MouseEventArgs
        Call Label22_MouseMove(sender, i)
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Call Label75_Click(sender, e)
    End Sub

    Private Sub Button19_Enter(sender As Object, e As EventArgs) Handles Button19.Enter
        Dim i As MouseEventArgs
        Call Label75_MouseMove(sender, i)
    End Sub

    Private Sub Button19_Leave(sender As Object, e As EventArgs) Handles Button19.Leave
        Dim i As MouseEventArgs
        Call Label76_MouseMove(sender, i)
    End Sub

    ''' <summary>
    ''' Opens Form72 before this form closes, so the new screen exists first.
    ''' </summary>
    Private Sub Label75_Click(sender As Object, e As EventArgs) Handles Label75.Click
        Dim form = New Form72
        form.Show()
        Me.Close()
    End Sub

    Private Sub Label75_MouseMove(sender As Object, e As MouseEventArgs) Handles Label75.MouseMove
        Label75.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Unlike the other reset handlers, this one keeps size 14 and only drops bold and underline.
    ''' </summary>
    Private Sub Label76_MouseMove(sender As Object, e As MouseEventArgs) Handles Label76.MouseMove
        Label75.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Any of these seven labels closes ListBox2 and clears its items, so no old entries remain
    ''' when it is shown again.
    ''' </summary>
    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click, Label16.Click, Label17.Click, Label18.Click, Label19.Click, Label22.Click, Label52.Click
        ListBox2.Items.Clear()
        ListBox2.Visible = False
    End Sub
End Class
