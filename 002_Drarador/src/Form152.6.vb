' Handles a form's buttons, several list views and a search box. The bubble buttons open other
' forms, but only when tarkhname equals one of a fixed set of strings. A double-click on a row in
' ListView2 to ListView6 puts the number from the row's first column into ff151_number and opens
' Form151. A mouse-up on ListView1 to ListView6 stores that number in ff151_number1 and retitles
' ToolStripMenuItem3, so the two menu handlers act only after a mouse-up has stored a number of at
' least 1. Typing in TextBox1 queries drarador33, fills ListView7 with matches, and a chosen match
' is copied back into TextBox1.
Partial Public Class Form152
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' data_adapter3, data_set3, data_row3 and strSQL3 hold the state of the latest TextBox1
    ''' search, and every text change replaces them.
    ''' </summary>
    Dim data_adapter3 As System.Data.SqlClient.SqlDataAdapter
    Dim data_set3 As DataSet
    Dim data_row3 As DataRow
    Dim strSQL3 As String
    ''' <summary>
    ''' kk3 is the row count minus one, so it is the last valid row index and -1 means no rows came
    ''' back.
    ''' </summary>
    Dim kk3 As Integer
    ''' <summary>
    ''' item is reused for each ListView7 row while the search results are added.
    ''' </summary>
    Dim item As ListViewItem
    ''' <summary>
    ''' Every change to TextBox1 sets doooo to 1, and nothing in this class resets it.
    ''' </summary>
    Public doooo As Integer

    Private Sub BubbleButton25_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleButton25.Click
        ' Form226 opens only when tarkhname equals one of five fixed strings. Any other value does
        ' nothing and shows no message.
        If tarkhname = "كريم فاروق حسن" Or tarkhname = "ياسر نبيل منصور" Or tarkhname = "قسم الدعم الفني 4" Or tarkhname = "قسم المحاسبة 1" Or tarkhname = "Master" Then
            Dim MyForm226 As New Form226
            MyForm226.Show()
        End If
    End Sub

    Private Sub BubbleButton26_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleButton26.Click
        If tarkhname = "كريم فاروق حسن" Or tarkhname = "ياسر نبيل منصور" Or tarkhname = "قسم الدعم الفني 4" Or tarkhname = "قسم المحاسبة 1" Or tarkhname = "Master" Then
            Dim MyForm206 As New Form206
            MyForm206.Show()
        End If
    End Sub

    Private Sub BubbleButton27_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleButton27.Click
        If tarkhname = "كريم فاروق حسن" Or tarkhname = "ياسر نبيل منصور" Or tarkhname = "قسم الدعم الفني 4" Or tarkhname = "قسم المحاسبة 1" Or tarkhname = "Master" Then
            Dim MyForm225 As New Form225
            MyForm225.Show()
        End If
    End Sub

    Private Sub BubbleButton14_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleButton14.Click
        ' This button checks a smaller set of three of the same strings, and it creates a Form162
        ' even though the variable is named MyForm252.
        If tarkhname = "ياسر نبيل منصور" Or tarkhname = "Master" Or tarkhname = "قسم المحاسبة 1" Then
            Dim MyForm252 As New Form162
            MyForm252.Show()
        End If
    End Sub

    Private Sub ListView2_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseDoubleClick
        Try
            Dim open_number As Integer
            ' When several rows are selected, the last one wins. With no selection open_number
            ' stays 0 and the >= 1 check skips opening. The text is converted to Integer
            ' implicitly, so non-numeric text throws, the empty Catch swallows it and nothing
            ' opens.
            For Each itemx As ListViewItem In ListView2.SelectedItems
                open_number = itemx.SubItems(0).Text.Trim
            Next
            If open_number >= 1 Then
                ' ff151_number is assigned before Form151 is created, so the value is already in
                ' place when that form is constructed and shown.
                ff151_number = open_number
                Dim Myf151 As New Form151
                Myf151.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListView6_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView6.MouseDoubleClick
        Try
            Dim open_number As Integer
            ' Same selection rule as ListView2: the last selected row wins, and 0 with no
            ' selection opens nothing.
            For Each itemx As ListViewItem In ListView6.SelectedItems
                open_number = itemx.SubItems(0).Text.Trim
            Next
            If open_number >= 1 Then
                ff151_number = open_number
                Dim Myf151 As New Form151
                Myf151.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListView3_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView3.MouseDoubleClick
        Try
            Dim open_number As Integer
            ' Same selection rule as ListView2: the last selected row wins, and 0 with no
            ' selection opens nothing.
            For Each itemx As ListViewItem In ListView3.SelectedItems
                open_number = itemx.SubItems(0).Text.Trim
            Next
            If open_number >= 1 Then
                ff151_number = open_number
                Dim Myf151 As New Form151
                Myf151.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListView4_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView4.MouseDoubleClick
        Try
            Dim open_number As Integer
            ' Same selection rule as ListView2: the last selected row wins, and 0 with no
            ' selection opens nothing.
            For Each itemx As ListViewItem In ListView4.SelectedItems
                open_number = itemx.SubItems(0).Text.Trim
            Next
            If open_number >= 1 Then
                ff151_number = open_number
                Dim Myf151 As New Form151
                Myf151.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListView5_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView5.MouseDoubleClick
        Try
            Dim open_number As Integer
            ' Same selection rule as ListView2: the last selected row wins, and 0 with no
            ' selection opens nothing.
            For Each itemx As ListViewItem In ListView5.SelectedItems
                open_number = itemx.SubItems(0).Text.Trim
            Next
            If open_number >= 1 Then
                ff151_number = open_number
                Dim Myf151 As New Form151
                Myf151.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Try
            ' ff151_number1 comes from the latest mouse-up on a list. A mouse-up on empty space
            ' stores 0, so this does nothing.
            If ff151_number1 >= 1 Then
                Dim MyForm2 As New Form2
                ' TextBox3 is filled and ToolStripButton1 is clicked before Show, so the button's
                ' action runs with the number already in the box.
                MyForm2.TextBox3.Text = ff151_number1
                MyForm2.ToolStripButton1.PerformClick()
                MyForm2.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListView1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseUp
        Try
            Dim open_number As Integer

            If ListView1.Items.Count < -1 Then
                Exit Sub
            End If
            ' A mouse-up with nothing selected still writes 0 to ff151_number1 and to the caption,
            ' and that turns both menu items into no-ops. For example, a row whose first column is
            ' "42" sets ff151_number1 to 42 and the caption ends in 42.
            For Each itemx As ListViewItem In ListView1.SelectedItems
                open_number = itemx.SubItems(0).Text.Trim
            Next

            ff151_number1 = open_number
            ' The caption is a fixed text followed by the stored number.
            ToolStripMenuItem3.Text = "عرض سجل التقارير للاتصال رقم " & open_number

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListView2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseUp
        Try
            Dim open_number As Integer

            If ListView2.Items.Count < -1 Then
                Exit Sub
            End If
            ' Same as ListView1: the last selected row's number, or 0, goes to ff151_number1 and
            ' the menu caption.
            For Each itemx As ListViewItem In ListView2.SelectedItems
                open_number = itemx.SubItems(0).Text.Trim
            Next

            ff151_number1 = open_number
            ToolStripMenuItem3.Text = "عرض سجل التقارير للاتصال رقم " & open_number

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListView6_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView6.MouseUp
        Try
            Dim open_number As Integer

            If ListView6.Items.Count < -1 Then
                Exit Sub
            End If
            ' Same as ListView1: the last selected row's number, or 0, goes to ff151_number1 and
            ' the menu caption.
            For Each itemx As ListViewItem In ListView6.SelectedItems
                open_number = itemx.SubItems(0).Text.Trim
            Next

            ff151_number1 = open_number
            ToolStripMenuItem3.Text = "عرض سجل التقارير للاتصال رقم " & open_number

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListView3_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView3.MouseUp
        Try
            Dim open_number As Integer

            If ListView3.Items.Count < -1 Then
                Exit Sub
            End If
            ' Same as ListView1: the last selected row's number, or 0, goes to ff151_number1 and
            ' the menu caption.
            For Each itemx As ListViewItem In ListView3.SelectedItems
                open_number = itemx.SubItems(0).Text.Trim
            Next

            ff151_number1 = open_number
            ToolStripMenuItem3.Text = "عرض سجل التقارير للاتصال رقم " & open_number

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListView4_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView4.MouseUp
        Try
            Dim open_number As Integer

            If ListView4.Items.Count < -1 Then
                Exit Sub
            End If
            ' Same as ListView1: the last selected row's number, or 0, goes to ff151_number1 and
            ' the menu caption.
            For Each itemx As ListViewItem In ListView4.SelectedItems
                open_number = itemx.SubItems(0).Text.Trim
            Next

            ff151_number1 = open_number
            ToolStripMenuItem3.Text = "عرض سجل التقارير للاتصال رقم " & open_number

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListView5_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView5.MouseUp
        Try
            Dim open_number As Integer

            If ListView5.Items.Count < -1 Then
                Exit Sub
            End If
            ' Same as ListView1: the last selected row's number, or 0, goes to ff151_number1 and
            ' the menu caption.
            For Each itemx As ListViewItem In ListView5.SelectedItems
                open_number = itemx.SubItems(0).Text.Trim
            Next

            ff151_number1 = open_number
            ToolStripMenuItem3.Text = "عرض سجل التقارير للاتصال رقم " & open_number

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem55.Click
        Try
            ' Form168 is given no number directly; the handler only requires that a mouse-up has
            ' stored one of at least 1.
            If ff151_number1 >= 1 Then
                Dim MyForm As New Form168
                MyForm.Show()
            End If
        Catch ex As Exception
            ' Unlike the other menu handler, this one reports errors in a message box instead of
            ' ignoring them.
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A4685")
        End Try
    End Sub

    Private Sub TextBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        ' daoooo is 1 only while ComboBoxEx1.Text is being set, and it returns to 0 right
        ' afterward.
        daoooo = 1
        ComboBoxEx1.Text = "عرض الكل"
        daoooo = 0
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Chr(27) is Escape. Clearing the text raises TextChanged again, and with empty text that
        ' handler keeps the list hidden.
        If e.KeyChar = Chr(27) Then
            ListView7.Visible = False
            TextBox1.Text = ""
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            doooo = 1
            Dim x As String = TextBox1.Text.Trim
            ListView7.Items.Clear()
            ' No query runs below three characters. For example, "ab" just hides the list.
            If x = "" Or x.Length < 3 Then
                ListView7.Visible = False
                Exit Sub
            End If

            ' The exact match is counted first. The input is passed as a parameter, so it never
            ' becomes part of the SQL text. Both queries also require taa24 = '1'.
            strSQL3 = "select * from drarador33 where taa07 = @taa07 and taa24 = '1'"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa07", x)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' kk3 = 0 means exactly one exact match, so the list stays hidden and the partial
            ' search is skipped. For example, text matching one row shows nothing. Text matching
            ' no rows, or two or more, goes on to the contains search.
            If kk3 = 0 Then
                ListView7.Visible = False
                Exit Sub
            End If
            ' This contains-search matches the text anywhere in taa07 and sorts the results by
            ' taa27 from highest to lowest.
            strSQL3 = "select * from drarador33 where taa07 like '%' + @taa07 + '%' and taa24 = '1' order by taa27 DESC"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa07", x)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 < 0 Then
                ListView7.Visible = False
            ElseIf kk3 >= 0 Then

                For d3 = 0 To kk3

                    data_row3 = data_set3.Tables(0).Rows(d3)
                    ' Column 0 holds taa07, which ListView7_DoubleClick copies back into TextBox1.
                    ' The later columns are taa01, taa27, taa11 and taa12.
                    item = ListView7.Items.Add(data_row3("taa07"))
                    item.SubItems.Add(data_row3("taa01"))
                    item.SubItems.Add(data_row3("taa27"))
                    item.SubItems.Add(data_row3("taa11"))
                    item.SubItems.Add(data_row3("taa12"))
                Next

                ListView7.Visible = True
                ListView7.BringToFront()
            End If
            ' Rows alternate starting from the first: row 0 is LemonChiffon, row 1 is White, row 2
            ' is LemonChiffon again, and so on. The inner Try keeps a colouring failure from
            ' showing the message box.
            Dim o As Integer = 1
            Try
                For i As Integer = 0 To ListView7.Items.Count - 1

                    If o = 1 Then
                        ListView7.Items.Item(i).BackColor = Color.LemonChiffon
                        o = 2
                    ElseIf o = 2 Then
                        ListView7.Items.Item(i).BackColor = Color.White
                        o = 1
                    End If

                Next
                o = 1
            Catch ex As Exception

            End Try
        Catch ex As Exception
            ' Failures such as a failed query or connection end here and are shown to the user.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4219")
        End Try
    End Sub

    Private Sub ListView7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView7.DoubleClick
        Try
            Dim open_number As String
            For Each itemx As ListViewItem In ListView7.SelectedItems
                ' With several rows selected, the last one's first column is the value used.
                open_number = itemx.SubItems(0).Text.Trim
                Dim namee = itemx.SubItems(1).Text.Trim
            Next
            ' Setting Text raises TextChanged, which reruns both queries with the chosen value.
            ' The Clear and hide that follow make sure the list is closed whatever that search
            ' returned.
            TextBox1.Text = open_number
            ListView7.Items.Clear()
            ListView7.Visible = False

            ' Focus moves to ButtonX1 so the next key press goes there instead of back into the
            ' search box.
            ButtonX1.Select()
            ButtonX1.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4721")
        End Try
    End Sub

    Private Sub ListView7_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView7.Enter

        ' The first row is preselected on entry, so Enter works at once from the keyboard.
        If ListView7.Items.Count >= 1 Then
            ListView7.Items.Item(0).Selected = True
        End If

    End Sub

    Private Sub ListView7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView7.KeyPress
        ' Enter (Chr(13)) goes through the double-click path, passing its KeyPressEventArgs as the
        ' EventArgs.
        If e.KeyChar = Chr(13) Then
            ListView7_DoubleClick(sender, e)
        End If
        ' Escape here hides the list but keeps TextBox1's text selected, whereas Escape in
        ' TextBox1 clears the text.
        If e.KeyChar = Chr(27) Then
            ListView7.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub

End Class
