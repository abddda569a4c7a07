' Recalculates the item grid of Form37 and shows the invoice totals in its labels. An edit to a
' grid cell first fixes that row's net price and line total, then calls tut to recompute every
' row. tut reads module-level settings to pick its behaviour: bas653 turns VAT on, bas191 picks
' how the VAT is applied, bas618 adds a percentage on top, and bas161 picks how a typed discount
' is read. Every amount is rounded by formatting it with the format string countn and converting
' it back to a number. The remaining subs give grid rows alternating colours and row numbers in
' the headers.
Imports System.Data.SqlClient

Partial Public Class Form37
    Inherits Form

    ''' <summary>
    ''' Rebuilds each row's derived columns, then the totals. Row values feed the accumulators nt1,
    ''' nt2, daa and daa1, which then feed the labels in a fixed order: Label54, then Label53, then
    ''' Label56 and Label13. On any exception it shows message A3062, and whatever was written
    ''' before the failure stays in place.
    ''' </summary>
    Public Sub tut()
        Try
            ' When drdr is 1 the whole recalculation is skipped and the grid and labels keep their
            ' old values.
            If drdr = 1 Then Exit Sub
            Dim nt1, nt2 As Decimal
            Dim un As Decimal
            lap_datagridveiw1()

            nt2 = 0 : nt1 = 0

            'units
            Dim vats_calc As Decimal
            Dim totalvat, ext, ay7, temp1 As Decimal
            Dim daa, daa1 As Decimal
            Dim items0, items1, rest As Decimal

            ' The loop runs up to and including cr11, so cr11 must be the index of the last row to
            ' total, not the row count.
            For ro As Integer = 0 To cr11

                ' Net unit price is price minus discount amount. For example, Column7 = 10,
                ' Column8 = 2 and Column3 = 3 give Column9 = 8, Column10 = 24, 6 added to nt2, 24
                ' added to nt1, and Column12 = 30.
                DataGridView1.Rows(ro).Cells("Column9").Value = Val(DataGridView1.Rows(ro).Cells("Column7").Value) - Val(DataGridView1.Rows(ro).Cells("Column8").Value)
                'first
                ajmal = Val(DataGridView1.Rows(ro).Cells("Column9").Value) * Val(DataGridView1.Rows(ro).Cells("Column3").Value)
                If bas653 = "1" Then
                    DataGridView1.Rows(ro).Cells("Column10").Value = CDbl(ajmal.ToString(countn))
                Else
                    DataGridView1.Rows(ro).Cells("Column10").Value = CDbl(ajmal.ToString(countn))
                End If

                ' nt2 and nt1 are added up here, before the VAT branch below may rewrite Column8
                ' and Column10. The totals therefore use the values the row had on entry.
                nt2 = nt2 + (Val(DataGridView1.Rows(ro).Cells("Column8").Value) * Val(DataGridView1.Rows(ro).Cells("Column3").Value))
                nt1 = nt1 + Val(DataGridView1.Rows(ro).Cells("Column10").Value)
                DataGridView1.Rows(ro).Cells("Column12").Value = (Val(DataGridView1.Rows(ro).Cells("Column7").Value) * Val(DataGridView1.Rows(ro).Cells("Column3").Value))
                If bas653 = "1" Then
                    If bas191 = "1" Then

                        ' In this mode Column20 holds a VAT-inclusive price that is split into a
                        ' net part and a VAT part. For example, if ret_per returns 1.15 for the
                        ' row's Column16, then 115 gives ext = 100, totalvat = 15, and with
                        ' quantity 2, ay7 = 30.
                        vats_calc = ret_per(Val(DataGridView1.Rows(ro).Cells("Column16").Value), 1)
                        ext = Val(DataGridView1.Rows(ro).Cells("Column20").Value) / vats_calc

                        ext = CDbl(ext.ToString(countn))
                        totalvat = Val(DataGridView1.Rows(ro).Cells("Column20").Value) - ext
                        totalvat = CDbl(totalvat.ToString(countn))
                        ay7 = totalvat * Val(DataGridView1.Rows(ro).Cells("Column3").Value)
                        ay7 = CDbl(ay7.ToString(countn))
                        daa1 = daa1 + ay7
                        DataGridView1.Rows(ro).Cells("Column18").Value = ay7
                        DataGridView1.Rows(ro).Cells("Column9").Value = ext
                        DataGridView1.Rows(ro).Cells("Column10").Value = CDbl((ext * Val(DataGridView1.Rows(ro).Cells("Column3").Value)).ToString(countn))
                        DataGridView1.Rows(ro).Cells("Column12").Value = ext * Val(DataGridView1.Rows(ro).Cells("Column3").Value)
                        'qty price
                        If Val(DataGridView1.Rows(ro).Cells("Column25").Value) <> "0" Then
                            Dim q5 As Decimal
                            q5 = Val(DataGridView1.Rows(ro).Cells("Column25").Value) - totalvat - ext
                            q5 = CDbl(q5.ToString(countn))
                            DataGridView1.Rows(ro).Cells("Column8").Value = q5
                        End If
                        ' Column7 is rebuilt from the new net price and discount, so that Column7
                        ' - Column8 again equals Column9 on the next pass.
                        DataGridView1.Rows(ro).Cells("Column7").Value = Val(DataGridView1.Rows(ro).Cells("Column9").Value) + Val(DataGridView1.Rows(ro).Cells("Column8").Value)

                        DataGridView1.Rows(ro).Cells("Column22").Value = Val(DataGridView1.Rows(ro).Cells("Column3").Value) * Val(DataGridView1.Rows(ro).Cells("Column20").Value)
                    ElseIf bas191 = "2" Then
                        ' In this mode VAT is added on top of the net price. For example, Column9
                        ' = 100 and Column16 = 15 give totalvat = 15 and Column20 = 115.
                        totalvat = Val(DataGridView1.Rows(ro).Cells("Column9").Value) * Val(DataGridView1.Rows(ro).Cells("Column16").Value) / 100
                        totalvat = CDbl(totalvat.ToString(countn))
                        ay7 = totalvat * Val(DataGridView1.Rows(ro).Cells("Column3").Value)

                        ' Only rows whose Column23 is 1 count toward daa1 and show their VAT in
                        ' Column18. Other rows get 0 in Column18 but still get the VAT-inclusive
                        ' Column20.
                        If Val(DataGridView1.Rows(ro).Cells("Column23").Value) = "1" Then

                            daa1 = daa1 + ay7.ToString(countn)
                            DataGridView1.Rows(ro).Cells("Column18").Value = ay7
                        Else
                            DataGridView1.Rows(ro).Cells("Column18").Value = 0
                        End If

                        temp1 = Val(DataGridView1.Rows(ro).Cells("Column9").Value)
                        temp1 = CDbl(temp1.ToString(countn))

                        temp1 = temp1 + totalvat

                        DataGridView1.Rows(ro).Cells("Column20").Value = temp1


                        DataGridView1.Rows(ro).Cells("Column22").Value = Val(DataGridView1.Rows(ro).Cells("Column3").Value) * Val(DataGridView1.Rows(ro).Cells("Column20").Value)
                    End If
                Else
                    ' With VAT off, the row VAT is zero and the line total is quantity times the
                    ' net price.
                    DataGridView1.Rows(ro).Cells("Column18").Value = 0
                    DataGridView1.Rows(ro).Cells("Column22").Value = Val(DataGridView1.Rows(ro).Cells("Column3").Value) * Val(DataGridView1.Rows(ro).Cells("Column9").Value)

                End If
                ' daa adds up Column29 for every row, whatever the VAT mode.
                daa = daa + Val(DataGridView1.Rows(ro).Cells("Column29").Value)
            Next ro
            Label98.Text = CDbl(daa)

            Label3.Text = CDbl(nt1) 'after dis pl
            Label18.Text = CDbl(nt2) 'before discipl
            ' Label54 is nt1 minus nt2, both taken from the labels just written.
            Label54.Text = Val(Label3.Text) - Val(Label18.Text)


            ' With bas618 = 1, a bas619 percent is added on top. For example, Label54 = 200 and
            ' bas619 = 10 give Label49 = 20 and Label54 = 220. tot_af_d below is computed from nt1
            ' and nt2, so it leaves out this amount.
            If bas618 = 1 Then
                Label49.Text = Val(Label54.Text) * bas619 / 100
                Label54.Text = Val(Label3.Text) - Val(Label18.Text) + Val(Label49.Text)

            Else
                Label49.Text = 0
            End If

            tot_af_d = nt1 - nt2

            '*******************updated 2024-06-08*****************
            If bas653 = "1" Then
                If bas618 = 1 Then
                    ' The picker date is turned into a yyyy/MM/dd string and compared as text with
                    ' bas719, bas722 and bas725. That order follows the calendar only while those
                    ' thresholds use the same format, and the first threshold the date does not
                    ' pass picks the rate.
                    datese_vat = Microsoft.VisualBasic.Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")

                    If datese_vat <= bas719 Then
                        un = Val(Label54.Text) * bas654 / 100
                        un = CDbl(un.ToString(countn))
                        Label53.Text = un
                    ElseIf datese_vat <= bas722 Then
                        un = Val(Label54.Text) * bas720 / 100
                        un = CDbl(un.ToString(countn))
                        Label53.Text = un
                    ElseIf datese_vat <= bas725 Then
                        un = Val(Label54.Text) * bas723 / 100
                        un = CDbl(un.ToString(countn))
                        Label53.Text = un
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        un = Val(Label54.Text) * bas726 / 100
                        un = CDbl(un.ToString(countn))
                        Label53.Text = un
                    End If
                Else
                    ' Without the date-based rate, the VAT shown is the sum of the per-row VAT in
                    ' daa1.
                    Label53.Text = Format(daa1, countn)
                End If
            ElseIf bas653 = "" Or bas653 = "0" Then
                Label53.Text = 0
            End If

            Label56.Text = Format(Val(CDbl(Label54.Text)) + Val(CDbl(Label53.Text)), countn)

            ' The rounded daa1 string is added to the decimal tot_af_d as a number.
            tot_af_Vat = tot_af_d + daa1.ToString(countn)


            '********************************
            Label17.Text = Val(Label18.Text) + diiis + Val(TextBox2.Text.Trim)

            If bas618 = 1 Then
                ' Label13 is Label3 minus Label17 (line discounts, diiis and the TextBox2 amount),
                ' plus the VAT in Label53, plus Label49 only when bas618 = 1.
                Label13.Text = Format(Val(CDbl(Label3.Text)) - Val(CDbl(Label17.Text)) + Val(CDbl(Label53.Text)) + Val(CDbl(Label49.Text)), countn)
            Else
                Label13.Text = Format(Val(CDbl(Label3.Text)) - Val(CDbl(Label17.Text)) + Val(CDbl(Label53.Text)), countn)
            End If

            Label2.Text = Val(Label13.Text)

            ' A blank TextBox5 or Label13 counts as 0. For example, TextBox5 = 100 and Label13 =
            ' 86.5 give Label20 = 13.5.
            If TextBox5.Text.Trim = "" Then
                items0 = 0
            Else
                items0 = CDbl(TextBox5.Text.Trim)
            End If
            If Label13.Text.Trim = "" Then
                items1 = 0
            Else
                items1 = CDbl(Label13.Text.Trim)
            End If
            rest = items0 - items1
            Label20.Text = CDbl(rest.ToString(countn))

            ' cr11 + 1 is the number of rows the loop covered.
            ToolStripLabel6.Text = cr11 + 1
            Label47.Text = cr11 + 1
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3062") : End Try
    End Sub


    ''' <summary>
    ''' Fixes the edited row's price columns and then recalculates everything through tut. On any
    ''' exception it shows message A3063.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try
            ' If there is no current cell or row, both indexes fall back to 0, so the code then
            ' acts on row 0.
            Try : zx = DataGridView1.CurrentCell.ColumnIndex : Catch ex As Exception : zx = 0 : End Try
            Try : uu = DataGridView1.CurrentRow.Index : Catch ex As Exception : uu = 0 : End Try

            ' Editing the cell at grid index 6 sets Column10 to d_price times the row quantity.
            If zx = 6 Then
                DataGridView1.Rows(uu).Cells("Column10").Value = d_price * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
            End If

            If zx = 10 Then
                ' Mode 1 reads Column8 as a percentage. For example, Column7 = 50 and Column8 = 10
                ' give a1 = 5 and Column9 = 45. The first two assignments to a1 are overwritten by
                ' the third.
                If bas161 = 1 Then
                    If DataGridView1.Rows(uu).Cells("Column8").Value > 0 Then
                        a1 = Val(DataGridView1.Rows(uu).Cells("Column8").Value)
                        a1 = Val(DataGridView1.Rows(uu).Cells("Column7").Value)
                        a1 = Val(DataGridView1.Rows(uu).Cells("Column8").Value) * Val(DataGridView1.Rows(uu).Cells("Column7").Value) / 100
                        toot = Val(DataGridView1.Rows(uu).Cells("Column7").Value) - a1.ToString(countn)
                        toot = toot.ToString(countn)
                        DataGridView1.Rows(uu).Cells("Column9").Value = CDbl(toot)
                    ElseIf DataGridView1.Rows(uu).Cells("Column8").Value <= 0 Then
                        DataGridView1.Rows(uu).Cells("Column8").Value = 0
                        DataGridView1.Rows(uu).Cells("Column9").Value = DataGridView1.Rows(uu).Cells("Column7").Value
                    End If

                ElseIf bas161 = 2 Then
                    ' Mode 2 divides the price by Column8. For example, 50 / 2 gives Column9 = 25.
                    ' The check on Column8 being positive keeps the division away from zero.
                    If DataGridView1.Rows(uu).Cells("Column8").Value > 0 Then
                        toot = Val(DataGridView1.Rows(uu).Cells("Column7").Value) / Val(DataGridView1.Rows(uu).Cells("Column8").Value)
                        toot = toot.ToString(countn)
                        DataGridView1.Rows(uu).Cells("Column9").Value = CDbl(toot)
                    ElseIf DataGridView1.Rows(uu).Cells("Column8").Value <= 0 Then
                        DataGridView1.Rows(uu).Cells("Column8").Value = 0
                        DataGridView1.Rows(uu).Cells("Column9").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value)
                    End If

                ElseIf bas161 = 0 Then
                    ' Mode 0 reads Column8 as an amount. In every mode, a Column8 that is zero or
                    ' negative is reset to 0, and Column9 is set to the full price.
                    If DataGridView1.Rows(uu).Cells("Column8").Value > 0 Then
                        DataGridView1.Rows(uu).Cells("Column9").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value) - Val(DataGridView1.Rows(uu).Cells("Column8").Value)
                    ElseIf DataGridView1.Rows(uu).Cells("Column8").Value <= 0 Then
                        DataGridView1.Rows(uu).Cells("Column8").Value = 0
                        DataGridView1.Rows(uu).Cells("Column9").Value = DataGridView1.Rows(uu).Cells("Column7").Value
                    End If

                End If
                ' Column8 keeps the discount as an amount, as a scanned line has it, so tut's
                ' Column7 - Column8 gives the same net price.
                DataGridView1.Rows(uu).Cells("Column8").Value = CDbl((Val(DataGridView1.Rows(uu).Cells("Column7").Value) - Val(DataGridView1.Rows(uu).Cells("Column9").Value)).ToString(countn))
                ' Column10 is written here as well as in tut, so the row total is right even when
                ' tut exits early on drdr.
                ajmal = Val(DataGridView1.Rows(uu).Cells("Column9").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
                DataGridView1.Rows(uu).Cells("Column10").Value = CDbl(ajmal.ToString(countn))
            End If
            ' tut runs after every end of edit, including edits to columns other than 6 and 10.
            tut()
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3063") : End Try
    End Sub

    ''' <summary>
    ''' Colours rows Lavender and Ivory in turn, starting with Lavender on row 0, so even rows are
    ''' Lavender and odd rows are Ivory.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim count12 As Integer
            For i = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    count12 = 1
                Else
                    If count12 = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        count12 = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        count12 = 1
                    End If
                End If
            Next
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135") : End Try
    End Sub
    ''' <summary>
    ''' Numbers each row header from 1, skipping the new-row placeholder, so the numbers stay
    ''' continuous. It also widens the row headers to 62 so the numbers fit.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            dgv.RowHeadersWidth = 62
            Dim i As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                ' Set the value in the header cell (row number)
                If Not row.IsNewRow Then ' Check if the row is not a new row placeholder
                    row.HeaderCell.Value = i.ToString()
                    i += 1
                End If
            Next
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137") : End Try
    End Sub

    ''' <summary>
    ''' Gives the same Lavender and Ivory alternation as coloring_rows_DataGridView, but reports
    ''' errors under code A5603.
    ''' </summary>
    Public Sub coloring_rows_DataGridViewx(ByVal dgv As DataGridView)
        Try
            Dim count12 As Integer
            For i = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    count12 = 1
                Else
                    If count12 = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        count12 = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        count12 = 1
                    End If
                End If
            Next
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5603") : End Try
    End Sub
    Public Sub AutoNumberDataGridRowsx(ByVal dgv As DataGridView)
        Try
            ' The header width is set on DataGridViewX1 whichever grid is passed in, while the
            ' numbering goes to dgv.
            DataGridViewX1.RowHeadersWidth = 62
            Dim i As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                ' Set the value in the header cell (row number)
                If Not row.IsNewRow Then ' Check if the row is not a new row placeholder
                    row.HeaderCell.Value = i.ToString()
                    i += 1
                End If
            Next
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5603") : End Try
    End Sub

End Class
