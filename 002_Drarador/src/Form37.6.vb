' Builds a grid of buttons inside PanelEx4, one for each row of libraa16 ordered by taa01, with
' size, font and spacing taken from the bas147 to bas157 values. A button turns crimson when
' ch_emp returns "1" for that row's taa02 and the combo box text. ButtonX2 builds the grid, then
' shows PanelEx5 on TabItem5. The three PanelEx5 mouse handlers share dragging, startx and starty,
' so the panel can be dragged only while the button is held. Load runs Process4_Exited and closes
' the form when reselbox is empty.
Imports System.Data.SqlClient
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors.ComboItem
Imports System.Globalization.CultureInfo
Imports System.Globalization.DateTimeFormatInfo
Imports System.Management


Partial Public Class Form37
    Inherits System.Windows.Forms.Form


    Private Sub ButtonX2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX2.Click

        Try

            My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)
            PanelEx6.Visible = False
            Me.Cursor = Cursors.WaitCursor

            '------------------- ترتيب الاصناف حسب الحركات -------------------------
            strSQL5 = "select * from libraa16 order by taa01 asc"


            ' kk5 holds the last row index, so an empty table gives -1 and the whole layout is
            ' skipped.
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_set5 = New DataSet()
            data_adapter5.Fill(data_set5)    'ملء الانواع
            kk5 = data_set5.Tables(0).Rows.Count - 1


            If kk5 >= 0 Then

                xb = 0
                yb = 0
                pw = PanelEx4.Width
                th = bas149

                ' The bound kk5 gives kk5+1 buttons, one per row, all created before the layout
                ' loop indexes them.
                Dim v(kk5) As Button
                Dim j, i As Integer
                For j = 0 To kk5

                    v(j) = New Button()

                Next
                ' emp_X tracks the horizontal space left in the current row, starting from the
                ' full panel width.
                emp_X = pw

                For i = 0 To kk5

                    data_row5 = data_set5.Tables(0).Rows(i)
                    v(i).Width = bas147
                    v(i).Height = bas148
                    Dim f3 As FontStyle
                    ' Only 1 and 0 pick a style; any other value leaves f3 at its default,
                    ' Regular.
                    If bas157 = 1 Then
                        f3 = FontStyle.Bold
                    ElseIf bas157 = 0 Then
                        f3 = FontStyle.Italic
                    End If
                    v(i).Font = New Font(bas150, bas151, f3, GraphicsUnit.Point)
                    v(i).Text = data_row5("taa02")
                    Dim name3 As String = data_row5("taa02")


                    ' Example with pw=300, bas147=80, th=10: button 1 goes at x=10, leaving
                    ' emp_X=200 and xxb=100. Button 2 goes at x=100, leaving 110 and xxb=190.
                    ' Button 3 goes at x=190, leaving 20. Since 20<80, button 4 wraps to row 2 at
                    ' x=10.
                    If emp_X >= bas147 Then
                        If i = 0 Then
                            row_b = 1
                            yb = th
                            xb = th
                            emp_X = emp_X - (th + bas147 + th)
                            xxb = th + bas147 + th
                        Else
                            If row_b = 1 Then
                                yb = th
                            Else
                                ' row_b counts rows from 1, so y is (height + gap) times the rows
                                ' above, plus one gap.
                                yb = (bas148 + th) * (row_b - 1) + th
                            End If
                            xb = xxb
                            xxb = xxb + (bas147 + th)
                            emp_X = emp_X - (bas147 + th)
                        End If
                    Else
                        row_b = row_b + 1
                        emp_X = pw
                        emp_X = emp_X - (th + bas147 + th)
                        yb = (bas148 + th) * (row_b - 1) + th
                        xb = th
                        xxb = th + bas147 + th

                    End If

                    v(i).Top = yb
                    v(i).Left = xb

                    color2 = "16777215"

                    If color2 = "" Then
                        color2 = "16777215"
                    End If

                    ' The row's taa02 is checked together with the trimmed combo text; any result
                    ' other than "1" falls back to color2.
                    If ch_emp(data_row5("taa02"), ToolStripComboBox1.Text.Trim) = "1" Then
                        v(i).BackColor = Color.Crimson
                    Else
                        v(i).BackColor = Color.FromArgb(color2)
                    End If


                    v(i).ImageAlign = System.Drawing.ContentAlignment.BottomCenter
                    PanelEx4.Controls.Add(v(i))

                    ' Every button shares ClickButton4 and arrives there as the sender.
                    AddHandler v(i).Click, AddressOf ClickButton4

                Next i

            End If

            ' The panel is shown only after all buttons are added.
            PanelEx5.BringToFront()
            'تحديد الصفحة
            TabControl1.SelectedTab = TabItem5
            PanelEx5.Visible = True
            PanelEx4.Select()
            PanelEx4.Focus()


        Catch ex As Exception
            ' Any failure, whether in the query, the layout or the colour conversion, ends here,
            ' and Finally restores the cursor on both paths.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="DorroRio - A4824")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub PanelEx5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelEx5.MouseDown
        ' The grab point is kept relative to the panel, so MouseMove can add the pointer's offset
        ' from it.
        dragging = True
        startx = e.X
        starty = e.Y
    End Sub

    Private Sub PanelEx5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelEx5.MouseMove
        If dragging Then
            Dim xx As Integer = PanelEx5.Left + e.X - startx
            Dim yy As Integer = PanelEx5.Top + e.Y - starty
            ' A step that would push any edge past the form's bounds is dropped whole rather than
            ' clamped, so the panel stops short of the edge.
            If xx >= 0 And xx + PanelEx5.Width <= Me.Width And yy >= 0 And yy + PanelEx5.Height <= Me.Height Then
                PanelEx5.Left += e.X - startx
                PanelEx5.Top += e.Y - starty
                Application.DoEvents()
            End If

        End If
    End Sub

    Private Sub PanelEx5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelEx5.MouseUp
        ' Once the flag is cleared, MouseMove ignores motion until the next MouseDown.
        dragging = False
        Application.DoEvents()
    End Sub

    Private Sub Form37_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Label209.Text = comp_name

        ' Values "1" and "3" give the Arabic title and "2" the English one; any other value keeps
        ' the current title.
        If close_lan = "1" Or close_lan = "3" Then
            Me.Text = " نقطة بيع " & comp_name
        ElseIf close_lan = "2" Then
            Me.Text = " Point of sale " & comp_name
        End If

    End Sub

    ''' <summary>
    ''' Nothing, an empty string and a string of only spaces all count as blank.
    ''' </summary>
    Function IsNullOrWhiteSpace(s As String) As Boolean
        If s Is Nothing Then Return True
        Return s.Trim() = String.Empty
    End Function

    Private Sub Form37_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Process4_Exited runs first, before the reselbox check, so it still runs when the form
        ' then closes.
        Process4_Exited(sender, e)

        If reselbox = "" Then
            MsgBox("لا يوجد لديك فرع افتراضي الرجاء ضبط خيارات الفواتير", MsgBoxStyle.DefaultButton1 + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            ' Exit Sub stops the rest of Load from running after Close.
            ' Mono's Show reads the handle of a maximized form after its Load, which Close has disposed of.
            WindowState = FormWindowState.Normal
            Me.Close()
            Exit Sub
        End If

    End Sub
End Class
