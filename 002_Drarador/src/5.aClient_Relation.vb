' Handlers on Form88 that search the qq1 table, list the records in ListView1, switch which inputs
' and tab pages are visible, and open related forms. Three loaders fill a DataSet through the
' shared strSQL4, data_adapter4 and data_set4 members and add one ListView row per record: Button3
' matches text, Button4 looks up a padded key and Button5 loads every row. Each loader turns
' taa152 into a period label stored in ffm and stores the matching one of taa148 to taa151 in
' snnb. Both fields outlive the call, and DataGridView2_MouseUp later reads ffm. Selecting a grid
' row puts its first cell in i_contract before the menu item or a double-click opens Form110.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Imports JbsaPrintDataGridView
Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by the loaders: ffm holds the last period label written and snnb the last period
    ''' value. Button4 also uses snnb for the padded search key before it overwrites it.
    ''' </summary>
    Dim snnb, ffm As String

    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim s, a, b1, i1, j1, x2, q1 As String
        Try
            s = Trim(TextBox15.Text)
            ListView1.Items.Clear()

            ' The search text is passed as a parameter and wrapped in % on both sides, so it can
            ' match anywhere in taa147. An empty box gives LIKE '%%', which matches every non-null
            ' taa147.
            strSQL4 = "select * from qq1 where taa147 like @s order by taa05 "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@s", "%" & s & "%")
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)

            ' kk4 is the last row index, so an empty result gives -1 and the loop body never runs.
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i)
                ' The first column is a 1-based running number, not a database value.
                a = CStr(i + 1)
                ' Val drops leading zeros and any text after the number, so a stored taa01 of
                ' "00042" is shown as 42.
                b1 = CStr(Val(data_row4("taa01")))
                ' CStr on a DBNull column throws, which ends the loop and leaves the rows already
                ' added in the list.
                i1 = CStr(data_row4("taa05"))
                j1 = CStr(Val(data_row4("taa07")))
                x2 = CStr(data_row4("taa06"))
                q1 = CStr(data_row4("taa140"))

                ' taa152 chooses the label and which column supplies the value: 0 gives yearly
                ' from taa151, 1 monthly from taa150, 2 weekly from taa149, 3 daily from taa148.
                ' For any other code neither field is reassigned, so the row shows whatever the
                ' previous row left.
                If Val(data_row4("taa152")) = 0 Then
                    ffm = "سنوي"
                    snnb = CStr(Val(data_row4("taa151")))
                ElseIf Val(data_row4("taa152")) = 1 Then
                    ffm = "شهري"
                    snnb = CStr(Val(data_row4("taa150")))
                ElseIf Val(data_row4("taa152")) = 2 Then
                    ffm = "اسبوعي"
                    snnb = CStr(Val(data_row4("taa149")))
                ElseIf Val(data_row4("taa152")) = 3 Then
                    ffm = "يومي"
                    snnb = CStr(Val(data_row4("taa148")))
                End If

                ' Subitem order must match the ListView columns: number, taa01, taa05, taa07,
                ' taa06, label, value, taa140.
                Item = ListView1.Items.Add((a))
                Item.SubItems.Add(b1)
                Item.SubItems.Add(i1)
                Item.SubItems.Add(j1)
                Item.SubItems.Add(x2)
                Item.SubItems.Add(ffm)
                Item.SubItems.Add(snnb)
                Item.SubItems.Add(q1)

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2623")
        End Try
    End Sub


    ''' <summary>
    ''' Lays out ComboBox15 on row y = 175 by its choice. Sale hides ComboBox16 and widens
    ''' ComboBox15 to 231 at ComboBox3's X. Rent narrows it to 90 at TextBox82's X and puts a
    ''' cleared ComboBox16 at ComboBox3's X. Any other text changes nothing.
    ''' </summary>
    Private Sub ComboBox15_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim my As Integer

        If ComboBox15.Text = "بيع" Then
            Label120.Visible = False
            ComboBox16.Visible = False


            my = ComboBox3.Location.X
            ComboBox15.Location = New Point(my, 175)
            ComboBox15.Size = New Size(231, 27)

        ElseIf ComboBox15.Text = "آجار" Then

            Label120.Visible = True
            ComboBox16.Visible = True
            ComboBox16.Text = ""
            my = TextBox82.Location.X
            ComboBox15.Location = New Point(my, 175)
            ComboBox15.Size = New Size(90, 27)

            my = ComboBox3.Location.X
            ComboBox16.Location = New Point(my, 175)
            ComboBox16.Size = New Size(90, 27)
        End If

    End Sub

    Private Sub buttonX11_Click(sender As Object, e As EventArgs) Handles buttonX11.Click

        lod_listt()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Chr(27) is Escape, which clears the box; Chr(13) is Enter, which runs the matching
        ' button's handler as if it were clicked.
        If e.KeyChar = Chr(27) Then
            TextBox1.Text = ""
        ElseIf e.KeyChar = Chr(13) Then
            Button2_Click(sender, e)
            Exit Sub
        End If
    End Sub

    Private Sub TextBox15_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox15.KeyPress
        If e.KeyChar = Chr(27) Then
            TextBox15.Text = ""
        ElseIf e.KeyChar = Chr(13) Then
            Button3_Click(sender, e)
            Exit Sub
        End If
    End Sub

    Private Sub DataGridView2_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseUp
        Dim x As Integer
        Dim y, z As String
        Try
            If DataGridView2.Rows.Count < -1 Then
                Exit Sub
            End If

            Try
                Dim col As Integer = DataGridView2.CurrentCell.ColumnIndex

                ' Any failure to read the current cell or row, such as no selection, leaves
                ' quietly so no message box appears on a plain click.
                x = DataGridView2.CurrentRow.Index.ToString

            Catch ex As Exception
                Exit Sub
            End Try


            Try

                y = DataGridView2.Item(0, x).Value.ToString()
                ' z is not read from the grid row. It is the period label from the last ListView
                ' load, or Nothing if no loader has run.
                z = ffm
                Dim q As String = DataGridView2.Item(4, x).Value.ToString()

            Catch ex As Exception

                Exit Sub

            End Try


            ' An empty first cell resets the menu caption and leaves i_contract as it was.
            If y = "" Then
                y = ""
                z = ""
                ToolStripMenuItem3.Text = "إظهار"


            Else

                ToolStripMenuItem3.Text = "إظهار عقد " & y & " على " & z


                ' The selected contract key is kept in the shared i_contract before Form110 is
                ' opened from the menu.
                i_contract = y

            End If

        Catch ex As Exception



            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2638")

        End Try
    End Sub

    Private Sub DataGridView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseDoubleClick

        ' Double-click opens Form110 directly, using whatever i_contract the preceding MouseUp
        ' stored.
        ToolStripMenuItem3_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click

        Dim frm As New Form110
        frm.Show()

    End Sub

    Private Sub TextBox84_TextChanged(sender As Object, e As EventArgs) Handles TextBox84.TextChanged
        ' Val reads only the leading number, so "12abc" gives 12 and an empty box gives 0.
        TextBox91.Text = Val(TextBox84.Text.Trim)
    End Sub

    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        GroupBox23.Visible = False
    End Sub

    Private Sub Button51_Click(sender As Object, e As EventArgs) Handles Button51.Click
        Dim frm As New Form107
        frm.Show()
    End Sub

    Private Sub TabControl3_Click(sender As Object, e As EventArgs) Handles TabControl3.Click
        ' Copies the current ComboBox8 and ComboBox7 choices into two labels each whenever the tab
        ' strip is clicked.
        Label175.Text = ComboBox8.Text

        Label190.Text = ComboBox8.Text
        Label180.Text = ComboBox7.Text
        Label184.Text = ComboBox7.Text
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        Dim x1 As String
        x1 = ComboBox4.Text
        ' Each group of property types shows exactly one of TabItem6, 7, 13, 14 or 8 and hides the
        ' other four. Residential types (apartments, villa, farm, rest house) go to TabItem6, and
        ' commercial types (office, showroom, shop, warehouse) go to TabItem7. Text matching no
        ' group leaves visibility unchanged.
        If x1 = "شقة سكنية" Or x1 = "شقة عوائل" Or x1 = "شقة عزاب" Or x1 = "فيلا" Or x1 = "مزرعة" Or x1 = "استراحة" Then
            TabItem6.Visible = True
            TabItem7.Visible = False
            TabItem13.Visible = False
            TabItem14.Visible = False
            TabItem8.Visible = False

        ElseIf x1 = "مكتب تجاري" Or x1 = "صالة عرض" Or x1 = "محل تجاري" Or x1 = "مستودع" Then
            TabItem7.Visible = True
            TabItem6.Visible = False
            TabItem13.Visible = False
            TabItem14.Visible = False
            TabItem8.Visible = False
        ElseIf x1 = "مخطط" Then
            TabItem13.Visible = True
            TabItem7.Visible = False
            TabItem6.Visible = False
            TabItem14.Visible = False
            TabItem8.Visible = False

        ElseIf x1 = "أرض" Then
            TabItem14.Visible = True
            TabItem7.Visible = False
            TabItem13.Visible = False
            TabItem6.Visible = False
            TabItem8.Visible = False
        ElseIf x1 = "عقار زارعي" Then
            TabItem8.Visible = True

            TabItem7.Visible = False
            TabItem13.Visible = False
            TabItem14.Visible = False
            TabItem6.Visible = False
        End If
    End Sub

    Private Sub Label226_Click(sender As Object, e As EventArgs) Handles Label226.Click
        Try
            ' The textbox text is passed to iexplore.exe as its argument. Any launch failure is
            ' swallowed without a message.
            Process.Start("iexplore.exe", TextBox175.Text.Trim)
        Catch ex As Exception

            Exit Sub

        End Try


    End Sub

    Private Sub Label225_Click(sender As Object, e As EventArgs) Handles Label225.Click
        Try
            Process.Start("iexplore.exe", TextBox170.Text.Trim)
        Catch ex As Exception

            Exit Sub

        End Try

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim x, a, b1, i1, j1, x2, q1 As String

        Try

            ' Val turns the input into a number before the range checks, and the box is cleared
            ' even when the lookup then exits.
            x = Val(TextBox184.Text.Trim)
            TextBox184.Text = ""


            ListView1.Items.Clear()

            ' Zero or negative input stops after the list is cleared. Other values are padded to
            ' five digits; for example 42 fails the <= 9 test, passes <= 99 and becomes "000" &
            ' "42" = "00042". Values above 9999 are used unpadded.
            If x <= 0 Then
                Exit Sub
            ElseIf x <= 9 Then
                snnb = "0000" & x
            ElseIf x <= 99 Then
                snnb = "000" & x
            ElseIf x <= 999 Then
                snnb = "00" & x
            ElseIf x <= 9999 Then
                snnb = "0" & x
            Else
                snnb = x
            End If

            strSQL4 = "select * from qq1 where taa01 ='" & snnb & "' order by taa07 "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' Only the last row returned is shown. Since rows are sorted by taa07 ascending, that
            ' is the one with the highest taa07, and its number column is fixed at "1".
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)

                b1 = "1"
                ' x is reused to hold the unpadded taa01 for display.
                x = CStr(Val(data_row4("taa01")))
                i1 = CStr(data_row4("taa05"))
                j1 = CStr(Val(data_row4("taa07")))
                x2 = CStr(data_row4("taa06"))
                q1 = CStr(data_row4("taa140"))

                If Val(data_row4("taa152")) = 0 Then
                    ffm = "سنوي"
                    ' This overwrites the padded key in snnb. If taa152 is outside 0 to 3, snnb
                    ' still holds that key and is shown in the value column.
                    snnb = CStr(Val(data_row4("taa151")))
                ElseIf Val(data_row4("taa152")) = 1 Then
                    ffm = "شهري"
                    snnb = CStr(Val(data_row4("taa150")))
                ElseIf Val(data_row4("taa152")) = 2 Then
                    ffm = "اسبوعي"
                    snnb = CStr(Val(data_row4("taa149")))
                ElseIf Val(data_row4("taa152")) = 3 Then
                    ffm = "يومي"
                    snnb = CStr(Val(data_row4("taa148")))
                End If
                Item = ListView1.Items.Add((b1))
                Item.SubItems.Add(x)
                Item.SubItems.Add(i1)
                Item.SubItems.Add(j1)
                Item.SubItems.Add(x2)
                Item.SubItems.Add(ffm)
                Item.SubItems.Add(snnb)
                Item.SubItems.Add(q1)
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4052")

        End Try
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim b, a, b1, i1, j1, x2, q1 As String

        Try

            ListView1.Items.Clear()
            ' Loads every qq1 row, sorted by taa07, with the same column layout and period mapping
            ' as the text search.
            strSQL4 = "select * from qq1 order by taa07 "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i)
                b = CStr(i + 1)
                a = CStr(Val(data_row4("taa01")))
                i1 = CStr(data_row4("taa05"))
                j1 = CStr(Val(data_row4("taa07")))
                x2 = CStr(data_row4("taa06"))
                q1 = CStr(data_row4("taa140"))

                If Val(data_row4("taa152")) = 0 Then
                    ffm = "سنوي"
                    snnb = CStr(Val(data_row4("taa151")))
                ElseIf Val(data_row4("taa152")) = 1 Then
                    ffm = "شهري"
                    snnb = CStr(Val(data_row4("taa150")))
                ElseIf Val(data_row4("taa152")) = 2 Then
                    ffm = "اسبوعي"
                    snnb = CStr(Val(data_row4("taa149")))
                ElseIf Val(data_row4("taa152")) = 3 Then
                    ffm = "يومي"
                    snnb = CStr(Val(data_row4("taa148")))
                End If

                Item = ListView1.Items.Add((b))
                Item.SubItems.Add(a)
                Item.SubItems.Add(i1)
                Item.SubItems.Add(j1)
                Item.SubItems.Add(x2)
                Item.SubItems.Add(ffm)
                Item.SubItems.Add(snnb)
                Item.SubItems.Add(q1)

            Next

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4053")

        End Try
    End Sub

    Private Sub ComboBox8_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub
End Class
