' Event handlers link the form's controls: changing the ComboBox6 selection reruns the
' DateTimePicker2 value-changed handler, and CheckBox2's checked state enables or disables
' CheckBox1.
Partial Public Class Form144
    Inherits System.Windows.Forms.Form

    Private Sub ComboBox6_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' Forwards the sender and event args unchanged, so the picker handler receives the combo
        ' box as its sender.
        DateTimePicker2_ValueChanged(sender, e)
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If (CheckBox2.Checked) Then
            CheckBox1.Enabled = True
        Else

            If (CheckBox2.Checked = False) Then
                CheckBox1.Enabled = False
            End If

        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
    End Sub

End Class
