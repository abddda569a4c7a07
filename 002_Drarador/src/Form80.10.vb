' Keeps an editable line-item grid up to date. Rows with a Column7 code get Column5 set to Column2
' times Column4, and the sum of Column5 over all rows is shown in Label22. The cell enter/leave
' handlers clamp negative entries and recompute that total. Row add/remove events and three
' context menu items keep row colors and numbering current through Coloring_rows_DataGridView and
' AutoNumberDataGridRows. Mouse and paint events copy the current row's Column7 into the shared
' i_kode, which MouseUp and ToolStripMenuItem4 use to query treetable1; while the shared doa is 1,
' the cell and row-count handlers return at once.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Management
Imports Microsoft.VisualBasic.Devices

Partial Public Class Form80
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the current row index for the insert and remove menu handlers; each handler overwrites
    ''' it before use, so no value carries over between clicks.
    ''' </summary>
    Dim uu As Integer

    Friend WithEvents ToolStripButton1 As ToolStripButton
    ''' <summary>
    ''' MouseUp fills these items from the looked-up record: ToolStripMenuItem7 gets the code,
    ''' ToolStripMenuItem8 the name, ToolStripMenuItem5 a caption plus the trem34 number, and
    ''' ToolStripMenuItem9 the bare number.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As ToolStripMenuItem

    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            If doa = 1 Then Exit Sub
            Dim num As Integer
            Dim grand_total As Decimal
            Dim py As String
            py = Me.DataGridView1.CurrentRow.Index
            num = py.ToString()
            ' Only the current row is clamped: a negative Column2 becomes 1 (for example -3
            ' becomes 1), and negative Column4 or Column5 values become 0.
            If Val(Me.DataGridView1.Rows(num).Cells("Column2").Value) < 0 Then
                Me.DataGridView1.Rows(num).Cells("Column2").Value = 1
            End If
            If Val(Me.DataGridView1.Rows(num).Cells("Column4").Value) < 0 Then
                Me.DataGridView1.Rows(num).Cells("Column4").Value = 0
            End If
            If Val(Me.DataGridView1.Rows(num).Cells("Column5").Value) < 0 Then
                Me.DataGridView1.Rows(num).Cells("Column5").Value = 0
            End If
            py = Me.DataGridView1.RowCount
            Dim ty As Integer
            ty = py.ToString()
            grand_total = 0
            ' Val turns blank or non-numeric cells into 0, so empty rows add nothing; Column5
            ' values 7.5, blank and 2 give 9.5.
            For yu As Integer = 0 To ty - 1
                grand_total = grand_total + Val(Me.DataGridView1.Rows(yu).Cells("Column5").Value)
            Next
            If Not grand_total = 0 Then
                ' Format with the shared count pattern returns text, which is stored back into a
                ' Decimal, so the total is rounded to that pattern; a zero total skips formatting.
                grand_total = Format(grand_total, count)
            Else
                grand_total = 0
            End If
            Label22.Text = grand_total
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2182")
        End Try
    End Sub
    Private Sub DataGridView1_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        Try
            If doa = 1 Then Exit Sub
            ' The pending edit is committed first so the loop below reads the value just typed
            ' instead of the cell's previous value.
            If Me.DataGridView1.IsCurrentCellDirty Then Me.DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Dim nu As String
            Dim lx As Integer
            Dim nn As Integer
            Dim t0 As String
            lx = Me.DataGridView1.RowCount
            uuu = lx.ToString()
            tot1 = 0
            Try
                nn = Me.DataGridView1.CurrentCell.ColumnIndex
                nu = Me.DataGridView1.CurrentRow.Index
                lx = nu.ToString()
                Try
                    t0 = Me.DataGridView1.Rows(lx).Cells("Column7").Value
                    t0 = Me.DataGridView1.Rows(lx).Cells("Column3").Value
                Catch ex As Exception
                    If t0 = Nothing Then
                        t0 = ""
                    End If
                End Try
                If t0 = Nothing Or t0 = "" Then
                End If
            Catch ex As Exception
            End Try
9898:
            ' Every row is recomputed, not only the edited one, and rows without a Column7 code
            ' are blanked entirely so they contribute 0 to the total.
            For li1 = 0 To uuu - 1
                If CStr(Me.DataGridView1.Rows(li1).Cells("Column7").Value) = "" Then
                    Me.DataGridView1.Rows(li1).Cells("Column7").Value = ""
                    Me.DataGridView1.Rows(li1).Cells("Column1").Value = ""
                    Me.DataGridView1.Rows(li1).Cells("Column2").Value = ""
                    Me.DataGridView1.Rows(li1).Cells("Column4").Value = ""
                    Me.DataGridView1.Rows(li1).Cells("Column5").Value = ""
                Else
                    Dim tts As String
                    tts = Me.DataGridView1.Rows(li1).Cells("Column4").Value
                    ' Column4 holding blank text, "0" or Nothing is normalized to the number 0
                    ' before it is multiplied.
                    If tts = "" Then
                        Me.DataGridView1.Rows(li1).Cells("Column4").Value = 0
                    End If
                    If tts = "0" Then
                        Me.DataGridView1.Rows(li1).Cells("Column4").Value = 0
                    End If
                    If tts = Nothing Then
                        Me.DataGridView1.Rows(li1).Cells("Column4").Value = 0
                    End If
                    ' Column5 is Column2 times Column4, rounded through the countn pattern; for
                    ' example 3 and 2.5 give 7.5, and a blank Column2 gives 0.
                    tot_ag = Val(Me.DataGridView1.Rows(li1).Cells("Column2").Value) * Val(Me.DataGridView1.Rows(li1).Cells("Column4").Value)
                    tot_ag = CDbl(tot_ag.ToString(countn))
                    Me.DataGridView1.Rows(li1).Cells("Column5").Value = tot_ag
                End If
                tot1 = tot1 + Val(Me.DataGridView1.Rows(li1).Cells("Column5").Value)
            Next
            If Not tot1 = 0 Then
                tot1 = Format(tot1, count)
            Else
                tot1 = 0
            End If
            Label22.Text = tot1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2197")
        End Try
    End Sub
    Private Sub DataGridView1_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        If doa = 1 Then Exit Sub
        Coloring_rows_DataGridView(Me.DataGridView1)
        AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    Private Sub DataGridView1_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        If doa = 1 Then Exit Sub
        AutoNumberDataGridRows(Me.DataGridView1)
        Coloring_rows_DataGridView(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' Columns 0 and 1 are drawn by hand after the background, column 1 right-aligned and column 0
    ''' with default alignment, and Handled keeps the grid from drawing them again; other columns
    ''' get the background and then the grid's normal painting.
    ''' </summary>
    Private Sub DataGridView1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        e.PaintBackground(e.CellBounds, True)

        If e.ColumnIndex = 1 Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString, e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, TextFormatFlags.Right)
            e.Handled = True
        ElseIf e.ColumnIndex = 0 Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString, e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, TextFormatFlags.Default)
            e.Handled = True
        End If
    End Sub

    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' Exceptions are suppressed only when the context equals the combined Formatting and
        ' PreferredSize value; any other context keeps the default behavior.
        If (e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize)) Then
            e.ThrowException = False
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        If Me.DataGridView1.CurrentRow Is Nothing Then Exit Sub
        uu = Me.DataGridView1.CurrentRow.Index
        ' Inserts an empty row above the current one; Rows.Insert also raises RowsAdded, which
        ' repeats the coloring and numbering unless doa is 1.
        Me.DataGridView1.Rows.Insert(uu)
        Coloring_rows_DataGridView(Me.DataGridView1)
        AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        If Me.DataGridView1.CurrentRow Is Nothing Then Exit Sub
        uu = Me.DataGridView1.CurrentRow.Index
        ' Inserting at index plus one places the new row directly below the current row.
        Me.DataGridView1.Rows.Insert(uu + 1)
        Coloring_rows_DataGridView(Me.DataGridView1)
        AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        If Me.DataGridView1.CurrentRow Is Nothing Then Exit Sub
        uu = Me.DataGridView1.CurrentRow.Index
        Me.DataGridView1.Rows.RemoveAt(uu)
        Coloring_rows_DataGridView(Me.DataGridView1)
        AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Try
            ' Form35 is created up front but shown only when the lookup below finds exactly one
            ' record.
            Dim f = New Form35()
            ' Runs only while the shared umatmovs is nonzero; the query matches i_kode against
            ' mnumber, trem10 or trem11, and a null i_kode is sent as an empty string.
            If Not umatmovs = 0 Then

                Dim strtree As String
                strtree = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
                data_adapter3 = New SqlDataAdapter(strtree, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' kk3 is the last row index, so it equals 0 only for exactly one match; zero
                ' matches give -1 and several give 1 or more, and then nothing opens.
                If kk3 = "0" Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' Form35 is shown before its labels are set, then its ToolStripButton1 is
                    ' clicked in code so it acts on the number and name just placed in Label26 and
                    ' Label25.
                    f.Show()
                    f.Label26.Text = data_row3("mnumber")
                    f.Label25.Text = data_row3("mname")
                    f.ToolStripButton1.PerformClick()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5083")
        End Try
    End Sub
    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick
        Try
            Dim vv As Integer
            ' A null Column7 makes ToString throw, and the empty catch then leaves i_kode at its
            ' previous value.
            vv = Me.DataGridView1.CurrentRow.Index.ToString()
            i_kode = Me.DataGridView1.Rows(vv).Cells("Column7").Value.ToString
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Try
            Dim vv As Integer
            ' Runs for each painted row but always reads the current row, so i_kode follows the
            ' selection whenever the grid repaints, including keyboard moves.
            vv = Me.DataGridView1.CurrentRow.Index.ToString()
            i_kode = Me.DataGridView1.Rows(vv).Cells("Column7").Value.ToString
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            Dim nu As Integer
            nu = Me.DataGridView1.CurrentRow.Index.ToString()
            Try
                i_kode = Me.DataGridView1.Rows(nu).Cells("Column7").Value.ToString()
            Catch ex As Exception
                ' The handler returns without a message when the current row has no Column7 value.
                Exit Sub
            End Try
            If i_kode = "" Then Exit Sub
            strSQL3 = "select * from treetable1 where mnumber = @kode "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", i_kode)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' As in ToolStripMenuItem4_Click, the menu items are filled only when exactly one
            ' treetable1 row has this mnumber.
            If kk3 = "0" Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ToolStripMenuItem7.Text = i_kode
                ToolStripMenuItem8.Text = data_row3("mname")
                Dim vv As Decimal
                ' Val yields 0 for non-numeric trem34 text; the value is then rounded by
                ' formatting with countn and converting back to Decimal.
                vv = Val(data_row3("trem34"))
                vv = vv / 1
                vv = vv.ToString(countn)
                ToolStripMenuItem5.Text = "رصيد الكمية :  " & vv
                ToolStripMenuItem9.Text = (vv)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5488")
        End Try
    End Sub

End Class
