' Holds the form's click, double-click and selection handlers: ButtonX1 picks one of three
' Process*_Exited routines from TextBox1 and the two combo boxes, a list double-click opens
' Form151 for the chosen row, and the bubble buttons open other forms.
Imports DevComponents.DotNetBar
Imports System
Imports System.IO.StringReader
Imports System.Data.SqlClient
Imports System.Text.Encoding
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class Form152
    Inherits System.Windows.Forms.Form


    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        If TextBox1.Text <> "" Then
            ' Any text in TextBox1 takes priority over both combo boxes.
            Process2_Exited(sender, e)
        Else


            ' And binds tighter than Or, so Process1 runs when both combos show "عرض الكل" or when
            ' ComboBoxEx1 has a specific value.
            If ComboBoxEx1.Text = "عرض الكل" And ComboBoxEx2.Text = "عرض الكل" Or ComboBoxEx1.Text <> "عرض الكل" Then
                Process1_Exited(sender, e)

            ElseIf ComboBoxEx2.Text <> "عرض الكل" Then
                ' Reached only when ComboBoxEx1 is "عرض الكل" and ComboBoxEx2 is not.
                Process3_Exited(sender, e)


            End If
        End If

    End Sub


    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick

        Dim itemNumber As Integer
        Try
            For Each t As ListViewItem In ListView1.SelectedItems
                ' The trimmed text is converted to Integer; non-numeric text throws and is
                ' silently caught. With several rows selected, the last one wins.
                itemNumber = t.SubItems(0).Text.Trim
            Next
            ' itemNumber stays 0 when nothing is selected, so nothing opens.
            If (itemNumber >= 1) Then
                ff151_number = itemNumber
                Dim frm2 = New Form151
                frm2.Show()
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub BubbleButton21_Click(sender As Object, e As ClickEventArgs) Handles BubbleButton21.Click
        Dim frm = New Form172
        frm.Show()
    End Sub

    Private Sub BubbleButton23_Click(sender As Object, e As ClickEventArgs) Handles BubbleButton23.Click
        Dim frm = New Form172
        frm.Show()
    End Sub
    Private Sub BubbleButton22_Click(sender As Object, e As ClickEventArgs) Handles BubbleButton22.Click
        Dim frm = New Form138
        frm.Show()
    End Sub


    Private Sub ComboBoxEx2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEx2.SelectedIndexChanged
        If ComboBoxEx2.Text <> "عرض الكل" Then

            ' Resetting these makes the next ButtonX1 click take the Process3 path.
            ComboBoxEx1.Text = "عرض الكل"
            TextBox1.Text = ""
        End If
    End Sub

End Class
