' Keeps each row of DataGridView1 consistent after an edit and keeps running totals of the grid.
' When a cell in column 1, 2, 3, 5 or 6 finishes editing, CellEndEdit treats the edited figure as
' given. It picks a percentage rate by comparing DateTimePicker1's date with the bas719, bas722
' and bas725 cut-offs, then recomputes the row's other money columns from that figure. Every edit
' and every cell entry then calls reef. reef first runs Lap_datagridveiw1 to set the shared cr11
' to the last used row, then sums Column4 and Column5 into the labels.
Partial Public Class Form256
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the row holding the current cell is rewritten, and the edited column decides how.
    ''' Column index 4, which is used when CurrentCell can't be read, and column 0 match no branch,
    ''' so they only refresh the totals. Any exception in the calculation is shown in a message box.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try
            Dim a1 As Integer
            Try
                a1 = DataGridView1.CurrentCell.ColumnIndex
            Catch ex As Exception
                a1 = 4
            End Try
            Dim a2 As Integer
            Try
                a2 = cInt(DataGridView1.CurrentRow.Index.ToString)
            Catch ex As Exception
                a2 = cInt("0")
            End Try
            Dim cr1 As Integer
            Try
                cr1 = DataGridView1.CurrentRow.Index
            Catch ex As Exception
                cr1 = cInt("0")
            End Try
            ' Val reads empty or non-numeric quantities as 0, so they also become 1. This keeps
            ' the divisions by Column2 in the column 3 and column 6 branches away from zero.
            If Val(DataGridView1.Rows(cr1).Cells("Column2").Value) <= CDbl("0") Then '   ถ้าเป็น 0 เท่ากับ 1 
                DataGridView1.Rows(cr1).Cells("Column2").Value = "1"
            End If
            Dim q2 As Decimal
            Try
                q2 = cDec(DataGridView1.Rows(cr1).Cells("Column2").Value.ToString)
            Catch ex As Exception
                q2 = 0
            End Try
            Dim tatol_cos1 As Decimal
            Try
                tatol_cos1 = cDec(DataGridView1.Rows(cr1).Cells("Column3").Value.ToString)
            Catch ex As Exception
                tatol_cos1 = 0
            End Try
            Dim ff, f4 As String
            ' Text in yyyy/MM/dd form sorts in date order, so the string comparisons below work as
            ' date comparisons. The first cut-off that the date does not pass decides the rate.
            ff = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Dim r3 As Decimal
            If ff <= bas719 Then
                r3 = Val(bas654)
            ElseIf ff <= bas722 Then
                r3 = Val(bas720)
            ElseIf ff <= bas725 Then
                r3 = Val(bas723)
            ElseIf ff <> bas728 Or ff = bas728 Then
                r3 = Val(bas726)
            End If
            ' Quantity or unit price was edited, so everything is rebuilt from Column2 and
            ' Column3. Example: quantity 2, Column3 100 and rate 7 give Column4 200, a per-unit
            ' addition of 7, Column5 14, Column6 107 and Column7 214.
            If a1 = 1 Or a1 = 2 Then
                DataGridView1.Rows(cr1).Cells("Column4").Value = q2 * tatol_cos1  '  เอาจำนวนเพ่ิง*ราคา/หน่วย
                Dim r As Decimal = (tatol_cos1 * r3) / 100
                ' The per-unit addition is rounded with the countn format pattern before it is
                ' multiplied. Column5 is therefore the rounded unit amount times the quantity, not
                ' a rounding of the line total.
                r = CDbl(Format(r, countn))
                DataGridView1.Rows(cr1).Cells("Column5").Value = CDbl(r) * Val(DataGridView1.Rows(cr1).Cells("Column2").Value)
                DataGridView1.Rows(cr1).Cells("Column6").Value = Val(DataGridView1.Rows(cr1).Cells("Column3").Value) + CDbl(r)
                DataGridView1.Rows(cr1).Cells("Column7").Value = Val(DataGridView1.Rows(cr1).Cells("Column6").Value) * Val(DataGridView1.Rows(cr1).Cells("Column2").Value)
            ElseIf a1 = 3 Then
                Dim r As Decimal = Val(DataGridView1.Rows(cr1).Cells("Column4").Value) ''ราคารวม
                Dim r1 As Decimal = CDbl(r) / Val(DataGridView1.Rows(cr1).Cells("Column2").Value) ''ราคา/หน่วย
                r1 = CDbl(Format(r1, countn))
                DataGridView1.Rows(cr1).Cells("Column3").Value = r1
                Dim r4 As Decimal = (DataGridView1.Rows(cr1).Cells("Column3").Value * r3) / 100
                r4 = CDbl(Format(r4, countn))
                DataGridView1.Rows(cr1).Cells("Column5").Value = CDbl(r4) * Val(DataGridView1.Rows(cr1).Cells("Column2").Value)
                DataGridView1.Rows(cr1).Cells("Column6").Value = Val(DataGridView1.Rows(cr1).Cells("Column3").Value) + CDbl(r4)
                DataGridView1.Rows(cr1).Cells("Column7").Value = Val(DataGridView1.Rows(cr1).Cells("Column6").Value) * Val(DataGridView1.Rows(cr1).Cells("Column2").Value)
            ElseIf a1 = 5 Then
                Dim r4 As Decimal = Val(DataGridView1.Rows(cr1).Cells("Column6").Value) ''ราคาหลังรวม
                Dim r As String = r3
                Dim k1 As Decimal
                ' The divisor is built as text: rate 7 gives "1.07" and rate 15 gives "1.15".
                ' Other forms such as "7.5" fall through to 1 + r3/100, which gives 1.075. With
                ' Column6 107 and rate 7, Column3 becomes 100 and Column5 is 7 per unit.
                If r = "0" Then
                    k1 = 1
                ElseIf r.Length = 1 Then
                    k1 = CDec("1.0" & r3)
                ElseIf r.Length = 2 Then
                    k1 = CDec("1." & r3)
                Else
                    k1 = 1 + r3 / 100
                End If
                Dim r5 As Decimal = r4 / k1 ''ราคา /หน่วย
                r5 = CDbl(Format(r5, countn))
                DataGridView1.Rows(cr1).Cells("Column3").Value = r5
                DataGridView1.Rows(cr1).Cells("Column4").Value = CDbl(r5) * Val(DataGridView1.Rows(cr1).Cells("Column2").Value)
                DataGridView1.Rows(cr1).Cells("Column5").Value = (Val(DataGridView1.Rows(cr1).Cells("Column6").Value) - Val(DataGridView1.Rows(cr1).Cells("Column3").Value)) * Val(DataGridView1.Rows(cr1).Cells("Column2").Value)
                DataGridView1.Rows(cr1).Cells("Column7").Value = Val(DataGridView1.Rows(cr1).Cells("Column6").Value) * Val(DataGridView1.Rows(cr1).Cells("Column2").Value)
            ElseIf a1 = 6 Then
                Dim r7 As Decimal = Val(DataGridView1.Rows(cr1).Cells("Column7").Value) ''ราคาหลังรวม7
                Dim r8 As Decimal = r7 / Val(DataGridView1.Rows(cr1).Cells("Column2").Value) ''ราคา/หน่วย
                r8 = CDbl(Format(r8, countn))
                DataGridView1.Rows(cr1).Cells("Column6").Value = r8
                Dim r9 As Decimal = Val(DataGridView1.Rows(cr1).Cells("Column6").Value) ''ราคาหลังรวม9
                Dim r As String = r3
                Dim k1 As Decimal
                If r = "0" Then
                    k1 = 1
                ElseIf r.Length = 1 Then
                    k1 = CDec("1.0" & r3)
                ElseIf r.Length = 2 Then
                    k1 = CDec("1." & r3)
                Else
                    k1 = 1 + r3 / 100
                End If
                Dim r5 As Decimal = r9 / k1 ''ราคา /หน่วย
                r5 = CDbl(Format(r5, countn))
                DataGridView1.Rows(cr1).Cells("Column3").Value = r5
                DataGridView1.Rows(cr1).Cells("Column4").Value = CDbl(r5) * Val(DataGridView1.Rows(cr1).Cells("Column2").Value)
                DataGridView1.Rows(cr1).Cells("Column5").Value = (Val(DataGridView1.Rows(cr1).Cells("Column6").Value) - Val(DataGridView1.Rows(cr1).Cells("Column3").Value)) * Val(DataGridView1.Rows(cr1).Cells("Column2").Value)
            End If
            ' The totals are refreshed after every handled edit.
            reef()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5563")
        End Try
    End Sub
    ''' <summary>
    ''' Before an edit, a negative quantity is reset to 1. Zero is left for CellEndEdit to handle,
    ''' and errors here are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            Dim a1 As Integer
            a1 = DataGridView1.CurrentCell.ColumnIndex
            Dim a2 As Integer
            a2 = DataGridView1.CurrentRow.Index.ToString
            Dim a3 As String
            If a1 = 1 Then
                a3 = DataGridView1.Rows(a2).Cells("Column1").Value
            End If
            If Val(DataGridView1.Rows(a2).Cells("Column2").Value) < 0 Then '   ถ้าเป็น 0 เท่ากับ 1 
                DataGridView1.Rows(a2).Cells("Column2").Value = 1
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Entering any cell recomputes the totals, and any failure is silently ignored.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            reef()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Lap_datagridveiw1 must run first because the cr11 it sets bounds the loop. With no used
    ''' rows, cr11 stays -1 and all three labels show 0. Missing cell values count as 0.
    ''' </summary>
    Public Sub reef()
        Try
            Lap_datagridveiw1()
            Dim c1, d1 As Decimal
            For i As Integer = 0 To cr11
                Dim r1 As Decimal
                Try
                    r1 = Val(DataGridView1.Rows(i).Cells("Column4").Value.ToString)
                Catch ex As Exception
                    r1 = 0
                End Try
                Dim r2 As Decimal
                Try
                    r2 = Val(DataGridView1.Rows(i).Cells("Column5").Value.ToString)
                Catch ex As Exception
                    r2 = 0
                End Try
                c1 = c1 + r1
                d1 = d1 + r2
            Next
            ' Label26 holds the sum of Column4, Label25 the sum of Column5, and Label7 the two
            ' added together.
            Label26.Text = c1
            Label25.Text = d1
            Label7.Text = Val(Label26.Text) + Val(Label25.Text)
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5564")
        End Try
    End Sub
    ''' <summary>
    ''' Checks the first two cells of rows 0 to 1000. cr12 counts the rows where either cell has
    ''' non-blank text, and cr11 keeps the highest such index. Reading past the last grid row throws
    ''' an exception, which is swallowed and ends the scan with the values found so far.
    ''' </summary>
    Public Sub Lap_datagridveiw1()
        Try
            cr11 = -1
            cr12 = cInt("0")
            For I As Integer = cInt("0") To 1000
                With DataGridView1
                    Dim dataline1 As String = .Rows(I).Cells(0).Value
                    Dim dataline2 As String = .Rows(I).Cells(1).Value
                    ' A row with only whitespace in both cells counts as empty. A blank row
                    ' between used rows doesn't lower cr11, but it is left out of cr12.
                    If Trim(dataline1) <> "" Or Trim(dataline2) <> "" Then
                        cr12 = cr12 + 1
                        cr11 = I
                    End If
                End With
            Next
        Catch ex As Exception
        End Try
    End Sub

End Class
