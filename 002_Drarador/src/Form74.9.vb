' Recalculates four data grids in turn and shows their totals in labels. The first and fourth
' grids default a blank or zero quantity to 1, and each row gets an amount. The third grid reads
' the first grid's total from Label15, so the first grid must be done first. At the end, Label16
' shows the sum of the first three totals and Label17 shows the fourth. Any exception shows a
' message box and stops the steps that follow.
Imports System.Data.OleDb
Imports JbsaPrintDataGridView
Imports System.Management

Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    Public Sub refdata()
        Try
            ' Committing the pending edits first lets the loops below read the values the user
            ' just typed, not the old ones.
            DataGridView1.EndEdit()
            DataGridView2.EndEdit()
            DataGridView3.EndEdit()
            DataGridView4.EndEdit()
            lap_datagridveiw1()

            tot1 = 0
            For li1 = 0 To cr11
                Dim txqty, txnqty, txrt, txamt As Decimal
                txqty = Val(DataGridView1.Item(2, li1).Value)
                ' A blank or zero quantity becomes 1 and is written back. For example, a blank
                ' quantity with rate 12.5 gives amount 12.5.
                If txqty = 0 Then
                    txqty = 1
                End If
                DataGridView1.Item(2, li1).Value = txqty
                txrt = Val(DataGridView1.Item(4, li1).Value)
                DataGridView1.Item(4, li1).Value = txrt
                txamt = Val(DataGridView1.Item(4, li1).Value) * Val(DataGridView1.Item(2, li1).Value)
                ' Formatting with Module1.countn and parsing the result back rounds each amount,
                ' so Label15 adds up rounded amounts.
                txamt = CDbl(txamt.ToString(Module1.countn))
                DataGridView1.Item(5, li1).Value = txamt
                tot1 = tot1 + Val(DataGridView1.Item(5, li1).Value)
            Next
            Label15.Text = CDbl(tot1.ToString(Module1.countn))

            lap_datagridveiw2()
            totv = 0
            For ir = 0 To cr12
                With DataGridView2
                    totvw = .Rows.Item(ir).Cells(2).Value
                    totv = totv + totvw
                End With
            Next
            Label14.Text = totv.ToString(Module1.countn)

            lap_datagridveiw3()
            totv = 0
            For ir = 0 To cr13
                With DataGridView3
                    ' When chh3 is 0, the amount is column 0 times column 1. When it is 1, column
                    ' 1 is a percentage of Label15: a total of 200 and 5 gives 10, which is
                    ' written to columns 0 and 2. Other values leave column 2 as it is, but it is
                    ' still summed.
                    If chh3 = 0 Then
                        klfa = Val(DataGridView3.Item(0, ir).Value) * Val(DataGridView3.Item(1, ir).Value)
                        DataGridView3.Item(2, ir).Value = klfa
                    ElseIf chh3 = 1 Then
                        klfa = Val(CDbl(Label15.Text)) * Val(DataGridView3.Item(1, ir).Value) / 100
                        klfa = CDbl(klfa.ToString(Module1.countn))
                        DataGridView3.Item(0, ir).Value = klfa
                        DataGridView3.Item(2, ir).Value = klfa
                    End If
                    totvw = .Rows.Item(ir).Cells(2).Value
                    totv = totv + totvw
                End With
            Next
            Label13.Text = CDbl(totv.ToString(Module1.countn))

            lap_datagridveiw4()
            Try
                ' With no current cell the call throws, and zx falls back to 0. Rows are then not
                ' recomputed, but they are still totalled.
                zx = DataGridView4.CurrentCell.ColumnIndex()
            Catch ex As Exception
                zx = 0
            End Try

            tot4 = 0
            For li1 = 0 To cr14
                Dim txqty, txnqty, txrt, txamt As Decimal
                txqty = Val(DataGridView4.Item(2, li1).Value)
                If txqty = 0 Then
                    txqty = 1
                End If
                DataGridView4.Item(2, li1).Value = txqty
                If zx = 4 Then
                    DataGridView4.Item(5, li1).Value = DataGridView4.Item(4, li1).Value * DataGridView4.Item(2, li1).Value
                    txamt = Val(DataGridView4.Item(2, li1).Value) * Val(DataGridView4.Item(4, li1).Value)
                    txamt = CDbl(Format(txamt, Module1.countn))
                    DataGridView4.Item(5, li1).Value = txamt
                ElseIf zx = 5 Then
                    txnqty = DataGridView4.Item(5, li1).Value / DataGridView4.Item(2, li1).Value
                    DataGridView4.Item(4, li1).Value = CDbl(txnqty.ToString(Module1.countn))
                End If
                tot4 = tot4 + Val(DataGridView4.Item(5, li1).Value)
            Next
            Label10.Text = tot4.ToString(Module1.countn)
            Dim cdl, shll As Decimal
            ' The grand total adds only the first three grid totals. The fourth grid's total goes
            ' separately to Label17.
            cdl = CDbl(CDec(Label15.Text)) + CDbl(CDec(Label14.Text)) + CDbl(CDec(Label13.Text))
            shll = CDec(Label10.Text)
            Label17.Text = shll.ToString(Module1.countn)
            Label16.Text = cdl.ToString(Module1.countn)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4876")
        End Try
    End Sub
End Class
