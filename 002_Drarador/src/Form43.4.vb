' Drives a grid window where CheckBox8 and a checked list show or hide columns, CheckBox1 ticks
' cell 0 of every filled row, and Button5 steps through rows matching TextBox5. Button5 remembers
' its last hit in mtgg, so each click continues after it. lap_datagridveiw1 sets cr11 to the index
' of the last filled row, and the handlers that loop over rows call it first. get_qqq1 separately
' converts a quantity and a price for one unit level. It reads stor_i and unt_i, so those must be
' set before it is called.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Partial Public Class Form43
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Holds the search text for Button5, which compares it trimmed against each candidate cell.
    ''' </summary>
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Picks which of q_0..q_15 get_qqq1 uses; any value outside 0–15 leaves the quantity at 0.
    ''' </summary>
    Private stor_i As Integer
    ''' <summary>
    ''' Unit level for get_qqq1: 1 keeps values as they are, and 2 or 3 scale by u2 or u3. Any other
    ''' value leaves mmed_ii at 0 and qqq_i unscaled.
    ''' </summary>
    Private unt_i As Integer
    Private row_r As Integer
    ''' <summary>
    ''' Results of get_qqq1, reset to 0 at the start of each call.
    ''' </summary>
    Private qqq_i As Decimal
    Private mmed_ii As Decimal
    ''' <summary>
    ''' Index of the last row Button5 matched, kept as a string and compared numerically with the
    ''' loop counter; "-1" makes the next search start at row 0.
    ''' </summary>
    Private mtgg As String = "-1"

    ''' <summary>
    ''' Stores the chosen quantity divided by the unit factor in qqq_i and mmed_i multiplied by the
    ''' same factor in mmed_ii. Example: stor_i = 3, q_3 = 24, unt_i = 2, u2 = 12 and mmed_i = 5
    ''' give qqq_i = 2 and mmed_ii = 60.
    ''' </summary>
    Public Sub get_qqq1(ByVal q_0 As Decimal, ByVal q_1 As Decimal, ByVal q_2 As Decimal, ByVal q_3 As Decimal, ByVal q_4 As Decimal,
                        ByVal q_5 As Decimal, ByVal q_6 As Decimal, ByVal q_7 As Decimal, ByVal q_8 As Decimal, ByVal q_9 As Decimal,
                        ByVal q_10 As Decimal, ByVal q_11 As Decimal, ByVal q_12 As Decimal, ByVal q_13 As Decimal, ByVal q_14 As Decimal,
                        ByVal q_15 As Decimal, ByVal u2 As Decimal, ByVal u3 As Decimal, ByVal mmed_i As Decimal)

        ' Resetting first means an unhandled stor_i or unt_i yields 0 rather than the previous
        ' call's result.
        qqq_i = 0
        mmed_ii = 0

        If stor_i = 0 Then qqq_i = q_0
        If stor_i = 1 Then qqq_i = q_1
        If stor_i = 2 Then qqq_i = q_2
        If stor_i = 3 Then qqq_i = q_3
        If stor_i = 4 Then qqq_i = q_4

        If stor_i = 5 Then qqq_i = q_5
        If stor_i = 6 Then qqq_i = q_6
        If stor_i = 7 Then qqq_i = q_7
        If stor_i = 8 Then qqq_i = q_8
        If stor_i = 9 Then qqq_i = q_9

        If stor_i = 10 Then qqq_i = q_10
        If stor_i = 11 Then qqq_i = q_11
        If stor_i = 12 Then qqq_i = q_12
        If stor_i = 13 Then qqq_i = q_13
        If stor_i = 14 Then qqq_i = q_14

        If stor_i = 15 Then qqq_i = q_15

        ' A zero or negative factor becomes 1, which avoids division by zero and sign flips; only
        ' these local copies change.
        If u2 <= 0 Then u2 = 1
        If u3 <= 0 Then u3 = 1

        If unt_i = 1 Then
            qqq_i = qqq_i / 1
            mmed_ii = mmed_i * 1
        End If

        If unt_i = 2 Then
            qqq_i = qqq_i / u2
            mmed_ii = mmed_i * u2
        End If

        If unt_i = 3 Then
            qqq_i = qqq_i / u3
            mmed_ii = mmed_i * u3
        End If
    End Sub

    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    Private Sub CheckBox8_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox8.CheckedChanged
        ' Showing Column1 also lets Button5 match against it, since that search skips Column1
        ' while it is hidden.
        If CheckBox8.Checked = True Then
            Column1.Visible = True
        ElseIf CheckBox8.Checked = False Then
            Column1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sorting reorders rows, so both grid helpers run again after every sort.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As System.Object, e As System.EventArgs) Handles DataGridView1.Sorted
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' cr11 must be refreshed before the loop; with no filled rows it is -1 and the loop does
        ' nothing.
        lap_datagridveiw1()
        For t As Integer = 0 To cr11
            If CheckBox1.Checked = True Then
                ' Only rows 0..cr11 change; rows from the first one with an empty cell 0 onward
                ' keep their value.
                DataGridView1.Rows.Item(t).Cells(0).Value = True
            ElseIf CheckBox1.Checked = False Then
                DataGridView1.Rows.Item(t).Cells(0).Value = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets cr11 to the index of the last row before the first row whose cell 0 converts to an
    ''' empty string. Example: cells "a", "b", "c", "" give cr11 = 2.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            cr11 = -1

            ' The huge upper bound is not what stops the loop. It ends either on an empty cell or
            ' when Rows.Item gets an index past the last row. That index throws, and the empty
            ' Catch swallows it, leaving cr11 at the count so far.
            For j = 0 To 1000000000
                ' CStr of Nothing is an empty string, so a null cell also stops the scan.
                If CStr(DataGridView1.Rows.Item(j).Cells(0).Value) = "" Then
                    Exit For
                End If
                cr11 = cr11 + 1
            Next

        Catch ex As Exception
        End Try
    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        For i = 0 To CheckedListBox1.Items.Count - 1
            ' The body runs only on the first pass, so all six items are handled once per event.
            ' An empty list skips it, but fewer than six items make GetItemChecked throw.
            If i = 0 Then

                If CheckedListBox1.GetItemChecked(0) = True Then
                    ' pic_1..pic_6 mirror the checked states as 1 or 0. The visibility of
                    ' Column4..Column9 also decides whether Button5 searches those columns.
                    pic_1 = 1
                    Column4.Visible = True
                Else
                    pic_1 = 0
                    Column4.Visible = False
                End If
                If CheckedListBox1.GetItemChecked(1) = True Then
                    pic_2 = 1
                    Column5.Visible = True
                Else
                    pic_2 = 0
                    Column5.Visible = False
                End If
                If CheckedListBox1.GetItemChecked(2) = True Then
                    pic_3 = 1
                    Column6.Visible = True
                Else
                    pic_3 = 0
                    Column6.Visible = False
                End If
                If CheckedListBox1.GetItemChecked(3) = True Then
                    pic_4 = 1
                    Column7.Visible = True
                Else
                    pic_4 = 0
                    Column7.Visible = False
                End If
                If CheckedListBox1.GetItemChecked(4) = True Then
                    pic_5 = 1
                    Column8.Visible = True
                Else
                    pic_5 = 0
                    Column8.Visible = False
                End If
                If CheckedListBox1.GetItemChecked(5) = True Then
                    pic_6 = 1
                    Column9.Visible = True
                Else
                    pic_6 = 0
                    Column9.Visible = False
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Find-next: scans rows after mtgg, then selects and scrolls to the first one matching
    ''' TextBox5 and saves its index. A match is exact trimmed text in Column54, Column2 or visible
    ''' Column1 and Column4..Column9, or a substring in Column30. Example: with matches at rows 2
    ''' and 5 and cr11 = 7, clicks land on 2, then 5, then reset to the top, then 2 again.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Try
            lap_datagridveiw1()

            For i = 0 To cr11
                ' Rows up to and including the last hit are skipped, so repeated clicks move
                ' forward.
                If i > mtgg Then

                    ' Each of these cells is read and trimmed even when its column is hidden. A
                    ' cell with no value makes the conversion or Trim fail, and the Catch reports
                    ' it, ending this search.
                    Dim dgtxt As String = DataGridView1.Item("Column54", i).Value
                    Dim dgcode As String = DataGridView1.Item("Column30", i).Value
                    Dim dgbarcod1 As String = DataGridView1.Item("Column1", i).Value
                    Dim dgbarcod2 As String = DataGridView1.Item("Column2", i).Value
                    Dim dgbarcod3 As String = DataGridView1.Item("Column4", i).Value
                    Dim dgbarcod4 As String = DataGridView1.Item("Column5", i).Value
                    Dim dgbarcod5 As String = DataGridView1.Item("Column6", i).Value
                    Dim dgbarcod6 As String = DataGridView1.Item("Column7", i).Value
                    Dim dgbarcod7 As String = DataGridView1.Item("Column8", i).Value
                    Dim dgbarcod8 As String = DataGridView1.Item("Column9", i).Value

                    If dgtxt.Trim = TextBox5.Text.Trim Then
                        DataGridView1.Rows.Item(i).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = i
                        mtgg = i
                        Exit For
                    End If

                    ' Unlike the others, this is a substring test, so an empty search text matches
                    ' the first scanned row that has any code.
                    If dgcode.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView1.Rows.Item(i).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = i
                        mtgg = i
                        Exit For
                    End If

                    If dgbarcod1.Trim = TextBox5.Text.Trim And Column1.Visible = True Then
                        DataGridView1.Rows.Item(i).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = i
                        mtgg = i
                        Exit For
                    End If
                    If dgbarcod2.Trim = TextBox5.Text.Trim Then
                        DataGridView1.Rows.Item(i).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = i
                        mtgg = i
                        Exit For
                    End If
                    If dgbarcod3.Trim = TextBox5.Text.Trim And Column4.Visible = True Then
                        DataGridView1.Rows.Item(i).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = i
                        mtgg = i
                        Exit For
                    End If
                    If dgbarcod4.Trim = TextBox5.Text.Trim And Column5.Visible = True Then
                        DataGridView1.Rows.Item(i).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = i
                        mtgg = i
                        Exit For
                    End If
                    If dgbarcod5.Trim = TextBox5.Text.Trim And Column6.Visible = True Then
                        DataGridView1.Rows.Item(i).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = i
                        mtgg = i
                        Exit For
                    End If
                    If dgbarcod6.Trim = TextBox5.Text.Trim And Column7.Visible = True Then
                        DataGridView1.Rows.Item(i).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = i
                        mtgg = i
                        Exit For
                    End If
                    If dgbarcod7.Trim = TextBox5.Text.Trim And Column8.Visible = True Then
                        DataGridView1.Rows.Item(i).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = i
                        mtgg = i
                        Exit For
                    End If
                    If dgbarcod8.Trim = TextBox5.Text.Trim And Column9.Visible = True Then
                        DataGridView1.Rows.Item(i).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = i
                        mtgg = i
                        Exit For
                    End If

                End If

                ' Reached only when no match ended the loop earlier, so the view returns to the
                ' top and the next click starts again from row 0.
                If i = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4230")
        End Try

    End Sub

    Private Sub Label40_Click(sender As System.Object, e As System.EventArgs) Handles Label40.Click
        Label10.Text = ""
        Label20.Text = ""
    End Sub

    Private Sub ListView2_DockChanged(sender As System.Object, e As System.EventArgs) Handles ListView2.DockChanged

    End Sub
End Class
