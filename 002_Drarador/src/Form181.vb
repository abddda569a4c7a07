Imports System.Data.SqlClient

Public Class Form181
    Private mnuColoring As New MenuColoring
    Private data_adapter2 As SqlDataAdapter
    Private data_adapter1 As SqlDataAdapter
    Private data_set2 As New DataSet
    Private data_set1 As New DataSet
    Private data_row2 As DataRow
    Private data_row1 As DataRow
    Private strSQL2 As String
    Private strSQL1 As String
    Private kk2 As Integer
    Private kk1 As Integer
    Private item As ListViewItem
    Private Sub Form181_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Label3 must hold a whole number before the form loads; any other text makes this
            ' implicit conversion throw, and the outer Catch reports it with code A4324.
            Dim number As Integer = Label3.Text.Trim
            ListView2.Items.Clear()
            ' Fetches bill3 rows whose bill60 matches that number and whose bill45 is '1', oldest
            ' bdate first.
            strSQL2 = "select * from bill3 where bill60 = '" & number & "' and bill45 ='1' order by bdate"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' With no matching rows this is -1, so the loop below is skipped and the list stays
            ' empty.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows.Item(i)
                ' Val then CStr normalises the bill number, so "0042" is shown as "42".
                item = ListView2.Items.Add(CStr(Val(data_row2.Item("bnumber"))))
                item.SubItems.Add(data_row2.Item("bdate"))
            Next
            Try
                Dim k As Integer = 1
                ' Colours alternate by row index: rows 0, 2, 4 are Ivory and rows 1, 3 are
                ' Lavender.
                For kk = 0 To ListView2.Items.Count - 1
                    If k = 1 Then
                        ListView2.Items(kk).BackColor = Color.Ivory
                        k = 2
                    ElseIf k = 2 Then
                        ListView2.Items(kk).BackColor = Color.Lavender
                        k = 1
                    End If
                Next
                k = 1
            Catch ex As Exception
            End Try
            ListView2.Select()
            ListView2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4324")
        End Try
    End Sub
    Private Sub ListView2_Enter(sender As Object, e As EventArgs) Handles ListView2.Enter
        ' Pre-selects the first row so that pressing Enter straight away has a selection to open.
        If ListView2.Items.Count >= 1 Then ListView2.Items(0).Selected = True
    End Sub
    Private Sub ListView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView2.KeyPress
        ' Enter reuses the double-click path, and Esc closes the form.
        If e.KeyChar = ChrW(13) Then
            ListView2_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(27) Then
            Close()
        End If
    End Sub
    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        Try
            Dim number As String = 0
            ' If several rows are selected, the last one's number wins; with none selected, number
            ' stays "0".
            For Each item As ListViewItem In ListView2.SelectedItems
                number = item.SubItems(0).Text.Trim
                Dim counter As String = item.SubItems(1).Text.Trim
            Next
            ' The numeric comparison skips opening Form176 when nothing was selected or the number
            ' is 0.
            If number > 0 Then
                Module1.number = number
                Dim NewForm = New Form176
                NewForm.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4325")
        End Try
    End Sub

End Class
