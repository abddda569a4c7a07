' Drives a pair of grids that stay row-for-row aligned by index, so inserts and deletes are
' applied to DataGridView1 and DataGridView3 at the same position. Button9 writes one quantity
' into every DataGridView3 row, recomputes each row's amounts and a grand total, then calls
' ref_invoice. Two menu items open other forms for the code held in i_kode, one through a database
' lookup and one through the shared lode_mat11 value.
Imports System.Data.SqlClient

Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton

    Dim data_adapter3 As SqlDataAdapter
    Dim data_row3 As DataRow
    Dim kk3 As Integer
    Public i_kode As String

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click

        Try
            Dim hg3, qtyc, hg5, hg8, totc, amcc As Decimal
            ' Rows 0 through cr13 inclusive are touched, so cr13 must be the last valid row index
            ' of DataGridView3.
            For r = 0 To cr13
                DataGridView3.Rows(r).Cells("Column8").Value = Val(CDbl(Label23.Text.Trim))
            Next
            Call lap_datagridveiw3()
            For r = 0 To cr13
                ' A failed conversion leaves both factors at zero, so that row's amounts become 0
                ' and the recalculation of the other rows goes on.
                Try
                    hg3 = CDec(CDbl(DataGridView3.Rows(r).Cells("Column11").Value))
                    qtyc = CDec(CDbl(DataGridView3.Rows(r).Cells("Column8").Value))
                Catch ex As Exception
                    hg3 = Nothing
                    qtyc = Nothing
                End Try
                ' Example: Column11 = 2.5 and Column8 = 4 give Column6 = 10; with Column18 = 3,
                ' Column7 becomes 30, each rounded by the countn format.
                hg5 = CDec(Val(hg3) * Val(qtyc))

                DataGridView3.Rows(r).Cells("Column6").Value = CDbl(Format(hg5, countn))


                ' Reads the stored value back, so the second product uses the rounded amount.
                hg5 = CDec(CDbl(DataGridView3.Rows(r).Cells("Column6").Value))
                hg8 = CDec(CDbl(DataGridView3.Rows(r).Cells("Column18").Value))
                amcc = CDec(Val(hg5) * Val(hg8))
                DataGridView3.Rows(r).Cells("Column7").Value = CDbl(Format(amcc, countn))
            Next
            totc = 0
            For r = 0 To cr13
                ' The total adds cell 7 of every row; a non-numeric value there throws into the
                ' outer handler, and Label10 is left unchanged.
                amcc = CDec(DataGridView3.Rows(r).Cells(7).Value)
                totc = CDec(totc + amcc)
            Next
            Label10.Text = CStr(CDbl(Format(totc, countn)))

            ref_invoice()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4653")
        End Try
    End Sub

    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        ' The same index is removed from both grids to keep their rows aligned.
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.RemoveAt(uu)
        Call coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)

        DataGridView3.Rows.RemoveAt(uu)
        Call coloring_rows_DataGridView(DataGridView3)
        Call AutoNumberDataGridRows(DataGridView3)


        ' After the removal, uu points to the row that moved up into the deleted position,
        ' or to the new last row when the last row was deleted.
        If uu >= DataGridView1.Rows.Count Then uu = DataGridView1.Rows.Count - 1
        If uu >= 0 Then DataGridView1.CurrentCell = DataGridView1.Rows(uu).Cells("Column1")


    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        uu = DataGridView1.CurrentRow.Index
        ' Inserts a blank row before the current row in both grids; only DataGridView1 is
        ' recoloured and renumbered.
        DataGridView1.Rows.Insert(uu)
        DataGridView3.Rows.Insert(uu)
        Call coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        uu = DataGridView1.CurrentRow.Index
        ' Same as the insert above, but the blank row goes after the current row.
        DataGridView1.Rows.Insert(uu + 1)
        DataGridView3.Rows.Insert(uu + 1)
        Call coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem20_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem20.Click
        Try
            Dim bac As New Form35
            ' When umatmovs is zero no query runs and no form is shown.
            If umatmovs = 0 Then
                Exit Sub
            End If
            Dim wewew As String

            wewew = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "

            data_adapter3 = New SqlDataAdapter(wewew, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set3 = New DataSet
            Call data_adapter3.Fill(data_set3)
            ' With several matches only the last returned row is used; with none, nothing is
            ' shown.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 < 0 Then
            Else
                data_row3 = data_set3.Tables(0).Rows(kk3)
                bac.Show()
                bac.Label26.Text = data_row3("mnumber")
                bac.Label25.Text = data_row3("mname")
                ' The labels are filled before the click is performed, so they hold the selected
                ' number and name when it runs.
                bac.ToolStripButton1.PerformClick()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2546")
        End Try
    End Sub

    Private Sub ToolStripMenuItem29_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem29.Click
        Try
            ' Assigned before Form27 is created and shown, so the shared value already holds this
            ' form's code.
            lode_mat11 = i_kode
            Dim bac As New Form27
            bac.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4677")
        End Try
    End Sub

End Class
