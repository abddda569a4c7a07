' Acts as a pick list on Form103. Double-clicking a ListView7 row, or pressing Enter on it, copies
' that row's columns into several text boxes and hides the list. Escape hides the list and returns
' focus to TextBox44. Edits to TextBox28 or TextBox15 call qr02 or qr01, chosen by the bas764
' flag. ButtonX2 opens Form247.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports JbsaPrintDataGridView

Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    Dim r As Integer

    Friend WithEvents ListView7 As System.Windows.Forms.ListView

    Private Sub ListView7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView7.DoubleClick

        ' TIDAK DIPAKAI LAGI
        Try

            Dim itmx As String
            Dim it1 As String
            Dim it2 As String
            Dim it3 As String
            Dim it4 As String
            Dim it5 As String
            Dim it6 As String
            Dim it7 As String

            Dim item As ListViewItem

            ' If several rows are selected, the last one wins. If none is selected, the variables
            ' stay Nothing and the text boxes below are left empty.
            For Each item In Me.ListView7.SelectedItems


                itmx = item.SubItems(0).Text.Trim
                it1 = item.SubItems(1).Text.Trim
                it2 = item.SubItems(2).Text.Trim
                it3 = item.SubItems(3).Text.Trim
                it4 = item.SubItems(4).Text.Trim
                it5 = item.SubItems(5).Text.Trim
                it6 = item.SubItems(6).Text.Trim
                it7 = item.SubItems(7).Text.Trim

            Next


            ' Setting TextBox28 and TextBox15 here raises their TextChanged handlers, so the query
            ' runs once for each box.
            TextBox43.Text = it2
            TextBox44.Text = it1
            TextBox28.Text = it3
            TextBox50.Text = ""


            TextBox15.Text = it6 ' REMARK


            TextBox2.Text = it7


            ListView7.Visible = False


        Catch ex As Exception

            ' This also catches rows with fewer than eight columns, because reading a missing
            ' SubItems index throws.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4287")

        End Try

    End Sub

    Private Sub ListView7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView7.Enter

        ' Selecting the first row when the list gets focus lets Enter pick it without a click.
        If ListView7.Items.Count >= 1 Then
            ListView7.Items(0).Selected = True
        End If

    End Sub

    Private Sub ListView7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView7.KeyPress

        ' Chr(13) is Enter, which reuses the double-click handler. Chr(27) is Escape.
        If e.KeyChar = Chr(13) Then
            ListView7_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then
            ListView7.Visible = False
            TextBox44.Focus()
            TextBox44.SelectAll()
        End If

    End Sub


    Private Sub TextBox28_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox28.TextChanged
        ' A bas764 value of "0" selects qr02, and any other value selects qr01.
        If bas764 = "0" Then
            qr02()
        Else
            qr01()
        End If
    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged
        If bas764 = "0" Then
            qr02()
        Else
            qr01()
        End If
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click


        ' DAFTAR LIST
        Dim ds As New Form247
        ' Show opens the list modelessly, so this form stays usable while it is open.
        ds.Show()

    End Sub
End Class
