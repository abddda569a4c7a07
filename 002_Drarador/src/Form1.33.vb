' Partial Form1 code that supplies two DataGridView helpers, a set of menu click handlers that
' open other forms, and one button handler that calls ra_table over a list of column names. The
' grid helpers work on whatever grid is passed in: one paints alternating row colors, the other
' writes a running number into each row header. Most handlers create a new form and show it; four
' first test a uc flag and, when it equals "0", show a denial message in Label120 inside GroupBox5
' instead. The helpers and the button handler catch errors and show them in a message box with a
' fixed code in its title.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub coloring_rows_DataGridView1(ByVal dgv As DataGridView)
        ' this code is used to apply two colors for rows
        Dim ichk As Integer
        Try
            For i = 0 To dgv.Rows.Count - 1
                ' The first row is always Lavender, so three rows come out Lavender, Ivory,
                ' Lavender. A grid with no rows skips the loop and changes nothing.
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    ichk = 1
                ElseIf ichk = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    ichk = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    ichk = 1
                End If
            Next
        Catch ex As Exception
            ' If an exception is raised partway through, rows already colored keep their color and
            ' the remaining rows stay as they were.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4120")
            Exit Sub
        End Try
    End Sub
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            ' The header width is set to 62 on every call, replacing any width set earlier.
            dgv.RowHeadersWidth = 62
            Dim i As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                ' The new-row placeholder is skipped, so only data rows are counted. Three data
                ' rows plus the placeholder are numbered 1, 2, 3, and the placeholder's header is
                ' left unchanged.
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = i.ToString()
                    i += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4119")

            Exit Sub
        End Try
    End Sub
    Private Sub ButtonItem47_Click(sender As Object, e As EventArgs) Handles ButtonItem47.Click
        ' Each click builds a fresh instance, and Show returns at once without waiting, so
        ' repeated clicks open additional windows.
        Dim f As New Form158
        f.Show()
    End Sub
    Private Sub ButtonItem48_Click(sender As Object, e As EventArgs) Handles ButtonItem48.Click
        Dim f As New Form154
        f.Show()
    End Sub
    Private Sub ButtonItem49_Click(sender As Object, e As EventArgs) Handles ButtonItem49.Click
        Dim f As New Form155
        f.Show()
    End Sub
    Private Sub ButtonItem50_Click(sender As Object, e As EventArgs) Handles ButtonItem50.Click
        Dim f As New Form160
        f.Show()
    End Sub
    Private Sub ButtonItem51_Click(sender As Object, e As EventArgs) Handles ButtonItem51.Click
        Dim f As New Form161
        f.Show()
    End Sub
    Private Sub ButtonItem52_Click(sender As Object, e As EventArgs) Handles ButtonItem52.Click
        ' When uc128 is "0" the click only shows the permission message and Form133 is never
        ' created. Any other value opens the form.
        If uc128 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح مراجعة سندات القبض للمندوبين"
            GroupBox5.Visible = True
            ' BringToFront raises the message panel above any controls that overlap it, so the
            ' denial text can be seen.
            GroupBox5.BringToFront()
            Exit Sub
        End If
        Dim f As New Form133
        f.Show()
    End Sub
    Private Sub ButtonItem53_Click(sender As Object, e As EventArgs) Handles ButtonItem53.Click
        Dim f As New Form163
        f.Show()
    End Sub
    Private Sub ButtonItem55_Click(sender As Object, e As EventArgs) Handles ButtonItem55.Click
        Dim f As New Form165
        f.Show()
    End Sub
    Private Sub ButtonItem56_Click(sender As Object, e As EventArgs) Handles ButtonItem56.Click
        Dim f As New Form164
        f.Show()
    End Sub
    Private Sub ButtonItem54_Click(sender As Object, e As EventArgs) Handles ButtonItem54.Click
        Dim f As New Form167
        f.Show()
    End Sub
    Private Sub ButtonItem57_Click(sender As Object, e As EventArgs) Handles ButtonItem57.Click
        Dim f As New Form29
        f.Show()
    End Sub
    Private Sub ButtonItem58_Click(sender As Object, e As EventArgs) Handles ButtonItem58.Click
        ' The same permission gate as above, here driven by uc78 and guarding Form177.
        If uc78 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح فاتورة ادخال"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Exit Sub
        End If
        Dim f As New Form177
        f.Show()
    End Sub
    Private Sub ButtonItem59_Click(sender As Object, e As EventArgs) Handles ButtonItem59.Click
        Dim f As New Form145
        f.Show()
    End Sub
    Private Sub ButtonItem60_Click(sender As Object, e As EventArgs) Handles ButtonItem60.Click
        Dim f As New Form183
        f.Show()
    End Sub
    Private Sub ButtonItem61_Click(sender As Object, e As EventArgs) Handles ButtonItem61.Click
        Dim f As New Form185
        f.Show()
    End Sub
    Private Sub ButtonItem62_Click(sender As Object, e As EventArgs) Handles ButtonItem62.Click
        Dim f As New Form186
        f.Show()
    End Sub
    Private Sub ButtonItem63_Click(sender As Object, e As EventArgs) Handles ButtonItem63.Click
        ' The same permission gate, driven by uc114 and guarding Form187.
        If uc114 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح كشف حساب مستحقات مالية"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Exit Sub
        End If
        Dim f As New Form187
        f.Show()
    End Sub
    Private Sub ButtonItem64_Click(sender As Object, e As EventArgs) Handles ButtonItem64.Click
        ' The same permission gate, driven by uc116 and guarding Form188.
        If uc116 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح مستحقات الفواتير"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Exit Sub
        End If
        Dim f As New Form188
        f.Show()
    End Sub
    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        Try
            ' The wait cursor stays on for the whole run of calls and is reset in the Finally
            ' block.
            Cursor = Cursors.WaitCursor

            ' ra_table is called 49 times in fixed order, once for each name from taa02 to taa50.
            ' Every call uses the same first argument and the same type text. If one call throws,
            ' the remaining calls are skipped, and this handler does not undo the calls that
            ' already ran.
            ra_table("libraa03", "taa02", "varchar(1200)")
            ra_table("libraa03", "taa03", "varchar(1200)")
            ra_table("libraa03", "taa04", "varchar(1200)")
            ra_table("libraa03", "taa05", "varchar(1200)")
            ra_table("libraa03", "taa06", "varchar(1200)")
            ra_table("libraa03", "taa07", "varchar(1200)")
            ra_table("libraa03", "taa08", "varchar(1200)")
            ra_table("libraa03", "taa09", "varchar(1200)")
            ra_table("libraa03", "taa10", "varchar(1200)")
            ra_table("libraa03", "taa11", "varchar(1200)")
            ra_table("libraa03", "taa12", "varchar(1200)")
            ra_table("libraa03", "taa13", "varchar(1200)")
            ra_table("libraa03", "taa14", "varchar(1200)")
            ra_table("libraa03", "taa15", "varchar(1200)")
            ra_table("libraa03", "taa16", "varchar(1200)")
            ra_table("libraa03", "taa17", "varchar(1200)")
            ra_table("libraa03", "taa18", "varchar(1200)")
            ra_table("libraa03", "taa19", "varchar(1200)")
            ra_table("libraa03", "taa20", "varchar(1200)")
            ra_table("libraa03", "taa21", "varchar(1200)")
            ra_table("libraa03", "taa22", "varchar(1200)")
            ra_table("libraa03", "taa23", "varchar(1200)")
            ra_table("libraa03", "taa24", "varchar(1200)")
            ra_table("libraa03", "taa25", "varchar(1200)")
            ra_table("libraa03", "taa26", "varchar(1200)")
            ra_table("libraa03", "taa27", "varchar(1200)")
            ra_table("libraa03", "taa28", "varchar(1200)")
            ra_table("libraa03", "taa29", "varchar(1200)")
            ra_table("libraa03", "taa30", "varchar(1200)")

            ra_table("libraa03", "taa31", "varchar(1200)")
            ra_table("libraa03", "taa32", "varchar(1200)")
            ra_table("libraa03", "taa33", "varchar(1200)")
            ra_table("libraa03", "taa34", "varchar(1200)")
            ra_table("libraa03", "taa35", "varchar(1200)")
            ra_table("libraa03", "taa36", "varchar(1200)")
            ra_table("libraa03", "taa37", "varchar(1200)")
            ra_table("libraa03", "taa38", "varchar(1200)")
            ra_table("libraa03", "taa39", "varchar(1200)")
            ra_table("libraa03", "taa40", "varchar(1200)")
            ra_table("libraa03", "taa41", "varchar(1200)")
            ra_table("libraa03", "taa42", "varchar(1200)")
            ra_table("libraa03", "taa43", "varchar(1200)")
            ra_table("libraa03", "taa44", "varchar(1200)")
            ra_table("libraa03", "taa45", "varchar(1200)")
            ra_table("libraa03", "taa46", "varchar(1200)")
            ra_table("libraa03", "taa47", "varchar(1200)")
            ra_table("libraa03", "taa48", "varchar(1200)")
            ra_table("libraa03", "taa49", "varchar(1200)")
            ra_table("libraa03", "taa50", "varchar(1200)")

        Catch ex As Exception
            ' The message box reports the first failing call; the names after it are not
            ' attempted.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4131")
            Exit Sub
        Finally
            ' Finally runs on both the success path and the error path, including after Exit Sub
            ' in the Catch, so the cursor is always restored.
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ButtonItem67_Click(sender As Object, e As EventArgs) Handles ButtonItem67.Click
        ' Like the other plain handlers, this opens a new modeless instance on every click and
        ' performs no permission check.
        Dim f As New Form192
        f.Show()
    End Sub
    Private Sub ButtonItem66_Click(sender As Object, e As EventArgs) Handles ButtonItem66.Click
        Dim f As New Form191
        f.Show()
    End Sub
End Class
