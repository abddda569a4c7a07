' Implements a single-choice picker over four option labels (83, 84, 85, 86), each paired with a
' value label (88, 89, 90, 94). Clicking either label of a pair runs the same option handler. That
' handler highlights the chosen option, colours its value label, enables PanelEx10, copies the
' value into Label95 and writes the choice into the first two rows of DataGridViewX1. Those rows
' and the columns Column27 and Column28 must already exist. Any exception is shown in a message
' box instead of propagating.
Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    Private Sub Label83_Click(sender As Object, e As EventArgs) Handles Label83.Click
        Try
            ' All five option labels are set on every click, the chosen one Salmon with a border
            ' and the rest Bisque with none, so whichever option was selected before is cleared
            ' without tracking it.
            Label82.BackColor = Color.Bisque
            Label82.BorderStyle = BorderStyle.None
            Label83.BackColor = Color.Salmon
            Label83.BorderStyle = BorderStyle.FixedSingle
            Label84.BackColor = Color.Bisque
            Label84.BorderStyle = BorderStyle.None
            Label85.BackColor = Color.Bisque
            Label85.BorderStyle = BorderStyle.None
            Label86.BackColor = Color.Bisque
            Label86.BorderStyle = BorderStyle.None
            ' Choosing any option enables PanelEx10, and no handler here disables it again.
            PanelEx10.Enabled = True
            ' The paired value label turns Lime and the other three turn Firebrick, using the
            ' pairs 83→88, 84→89, 85→90 and 86→94.
            Label88.ForeColor = Color.Lime
            Label89.ForeColor = Color.Firebrick
            Label90.ForeColor = Color.Firebrick
            Label94.ForeColor = Color.Firebrick
            ' Label95 always mirrors the text of the value label paired with the current
            ' selection.
            Label95.Text = Label88.Text
            ' Writing to Rows(0) and Rows(1) throws if the grid has fewer than two rows or lacks
            ' these column names. The colour and text changes above stay applied when that
            ' happens.
            DataGridViewX1.Rows(0).Cells("Column27").Value = LabelX1.Text
            DataGridViewX1.Rows(0).Cells("Column28").Value = Label88.Text
            ' Row 1 gets a fixed caption followed by the option's own text. For an option reading
            ' "2", the cell becomes the caption, two spaces, a colon, two spaces, then "2". The
            ' row's value cell is reset to 0 on every click.
            DataGridViewX1.Rows(1).Cells("Column27").Value = "الحجم  :  " & Label83.Text
            DataGridViewX1.Rows(1).Cells("Column28").Value = 0
        Catch ex As Exception
            ' Errors are reported with the exception text only and are otherwise swallowed, so the
            ' form stays open in whatever partial state was reached.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5594")
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as Label83_Click, with Label84 as the selection and Label89 as its value
    ''' label.
    ''' </summary>
    Private Sub Label84_Click(sender As Object, e As EventArgs) Handles Label84.Click
        Try
            Label82.BackColor = Color.Bisque
            Label82.BorderStyle = BorderStyle.None
            Label83.BackColor = Color.Bisque
            Label83.BorderStyle = BorderStyle.None
            Label84.BackColor = Color.Salmon
            Label84.BorderStyle = BorderStyle.FixedSingle
            Label85.BackColor = Color.Bisque
            Label85.BorderStyle = BorderStyle.None
            Label86.BackColor = Color.Bisque
            Label86.BorderStyle = BorderStyle.None
            PanelEx10.Enabled = True

            Label88.ForeColor = Color.Firebrick
            Label89.ForeColor = Color.Lime
            Label90.ForeColor = Color.Firebrick
            Label94.ForeColor = Color.Firebrick
            Label95.Text = Label89.Text
            DataGridViewX1.Rows(0).Cells("Column27").Value = LabelX1.Text
            DataGridViewX1.Rows(0).Cells("Column28").Value = Label89.Text
            DataGridViewX1.Rows(1).Cells("Column27").Value = "الحجم  :  " & Label84.Text
            DataGridViewX1.Rows(1).Cells("Column28").Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5594")
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence, with Label85 selected and Label90 supplying the value.
    ''' </summary>
    Private Sub Label85_Click(sender As Object, e As EventArgs) Handles Label85.Click
        Try
            Label82.BackColor = Color.Bisque
            Label82.BorderStyle = BorderStyle.None
            Label83.BackColor = Color.Bisque
            Label83.BorderStyle = BorderStyle.None
            Label84.BackColor = Color.Bisque
            Label84.BorderStyle = BorderStyle.None
            Label85.BackColor = Color.Salmon
            Label85.BorderStyle = BorderStyle.FixedSingle
            Label86.BackColor = Color.Bisque
            Label86.BorderStyle = BorderStyle.None
            PanelEx10.Enabled = True

            Label88.ForeColor = Color.Firebrick
            Label89.ForeColor = Color.Firebrick
            Label90.ForeColor = Color.Lime
            Label94.ForeColor = Color.Firebrick
            Label95.Text = Label90.Text
            DataGridViewX1.Rows(0).Cells("Column27").Value = LabelX1.Text
            DataGridViewX1.Rows(0).Cells("Column28").Value = Label90.Text
            DataGridViewX1.Rows(1).Cells("Column27").Value = "الحجم  :  " & Label85.Text
            DataGridViewX1.Rows(1).Cells("Column28").Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5594")
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence, with Label86 selected and Label94 supplying the value.
    ''' </summary>
    Private Sub Label86_Click(sender As Object, e As EventArgs) Handles Label86.Click
        Try
            Label82.BackColor = Color.Bisque
            Label82.BorderStyle = BorderStyle.None
            Label83.BackColor = Color.Bisque
            Label83.BorderStyle = BorderStyle.None
            Label84.BackColor = Color.Bisque
            Label84.BorderStyle = BorderStyle.None
            Label85.BackColor = Color.Bisque
            Label85.BorderStyle = BorderStyle.None
            Label86.BackColor = Color.Salmon
            Label86.BorderStyle = BorderStyle.FixedSingle
            PanelEx10.Enabled = True

            Label88.ForeColor = Color.Firebrick
            Label89.ForeColor = Color.Firebrick
            Label90.ForeColor = Color.Firebrick
            Label94.ForeColor = Color.Lime
            Label95.Text = Label94.Text
            DataGridViewX1.Rows(0).Cells("Column27").Value = LabelX1.Text
            DataGridViewX1.Rows(0).Cells("Column28").Value = Label94.Text
            DataGridViewX1.Rows(1).Cells("Column27").Value = "الحجم  :  " & Label86.Text
            DataGridViewX1.Rows(1).Cells("Column28").Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5594")
        End Try
    End Sub

    Private Sub Label88_Click(sender As Object, e As EventArgs) Handles Label88.Click
        ' Clicking a value label forwards to its option's handler, so both labels of a pair yield
        ' identical state. The forwarded sender is not read by the target.
        Label83_Click(sender, e)
    End Sub

    Private Sub Label89_Click(sender As Object, e As EventArgs) Handles Label89.Click
        Label84_Click(sender, e)
    End Sub

    Private Sub Label90_Click(sender As Object, e As EventArgs) Handles Label90.Click
        Label85_Click(sender, e)
    End Sub

    Private Sub Label94_Click(sender As Object, e As EventArgs) Handles Label94.Click
        Label86_Click(sender, e)
    End Sub
End Class
