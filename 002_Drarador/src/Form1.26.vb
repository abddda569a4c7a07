' Wires menu-style labels and buttons on the main form to existing actions, mostly by forwarding a
' label click to a matching ButtonItem click handler. Five of the label clicks first run a
' demo-state check. That check may recompute demo1 through Gf1, show GroupBox9 and set tarkhname
' to a demo caption chosen by close_lan. MouseMove handlers restyle labels, either directly with a
' language-dependent font size or through colr with a fixed number per label. The remaining
' handlers hide group boxes, open other forms, route keys from two text boxes, and run the
' Process5 routine that ends with a restart of path_drarador and Application.Exit.
Imports QRCoder
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.Security.AccessControl
Imports System.Drawing.Text
Imports DevComponents.Editors
Imports System.Drawing.Imaging
Imports System.Math
Imports System.Data.OleDb
Imports System.Management
Imports System.IO.File
Imports System.Windows.Forms.DataVisualization.Charting
Imports JbsaPrintDataGridView


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Label50, Label58, Label214 and Label67 click handlers repeat this exact sequence, and
    ''' only the forwarded ButtonItem differs, so a change to the demo handling has to be made in
    ''' all five. chyuio always runs before demo1 is tested.
    ''' </summary>
    Private Sub Label56_Click(sender As Object, e As EventArgs) Handles Label56.Click
        chyuio()
        If demo1 = 1 And drive_bak <> "" Then
            ' Gf1 recomputes demo1 only when demo1 is 1 and drive_bak is non-empty. The status
            ' label takes tarkhname as it stands right after Gf1, so the demo caption assigned
            ' further down is not copied to the label in this pass.
            demo1 = Gf1(drive_bak)
            ToolStripStatusLabel2.Text = tarkhname
        End If
        ' demo1 is compared with 1 here and with "0" below, and VB's implicit conversion makes
        ' both numeric comparisons. A value other than 1 or 0 leaves GroupBox9's visibility as it
        ' was.
        If demo1 = 1 Then
            GroupBox9.Visible = True
            GroupBox9.BringToFront()
            ' close_lan "1" and "3" give the same Arabic caption and "2" gives the English one.
            ' Any other value leaves tarkhname unchanged.
            If close_lan = "1" Then
                tarkhname = "نسخة عرض محدودة"
            ElseIf close_lan = "2" Then
                tarkhname = "Demo Version limited "
            ElseIf close_lan = "3" Then
                tarkhname = "نسخة عرض محدودة"
            End If
        ElseIf demo1 = "0" Then
            GroupBox9.Visible = False
        End If
        ' The forwarded handler runs whether or not GroupBox9 was just shown, so demo mode does
        ' not stop the action in this method.
        ButtonItem1201_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Same demo check as Label56_Click, then forwards to ButtonItem1202_Click.
    ''' </summary>
    Private Sub Label50_Click(sender As Object, e As EventArgs) Handles Label50.Click
        chyuio()
        If demo1 = 1 And drive_bak <> "" Then
            demo1 = Gf1(drive_bak)
            ToolStripStatusLabel2.Text = tarkhname
        End If
        If demo1 = 1 Then
            GroupBox9.Visible = True
            GroupBox9.BringToFront()
            If close_lan = "1" Then
                tarkhname = "نسخة عرض محدودة"
            ElseIf close_lan = "2" Then
                tarkhname = "Demo Version limited "
            ElseIf close_lan = "3" Then
                tarkhname = "نسخة عرض محدودة"
            End If
        ElseIf demo1 = "0" Then
            GroupBox9.Visible = False
        End If
        ButtonItem1202_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Same demo check as Label56_Click, then forwards to ButtonItem1203_Click.
    ''' </summary>
    Private Sub Label58_Click(sender As Object, e As EventArgs) Handles Label58.Click
        chyuio()
        If demo1 = 1 And drive_bak <> "" Then
            demo1 = Gf1(drive_bak)
            ToolStripStatusLabel2.Text = tarkhname
        End If
        If demo1 = 1 Then
            GroupBox9.Visible = True
            GroupBox9.BringToFront()
            If close_lan = "1" Then
                tarkhname = "نسخة عرض محدودة"
            ElseIf close_lan = "2" Then
                tarkhname = "Demo Version limited "
            ElseIf close_lan = "3" Then
                tarkhname = "نسخة عرض محدودة"
            End If
        ElseIf demo1 = "0" Then
            GroupBox9.Visible = False
        End If
        ButtonItem1203_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Same demo check as Label56_Click, then forwards to ButtonItem1204_Click.
    ''' </summary>
    Private Sub Label214_Click(sender As Object, e As EventArgs) Handles Label214.Click
        chyuio()
        If demo1 = 1 And drive_bak <> "" Then
            demo1 = Gf1(drive_bak)
            ToolStripStatusLabel2.Text = tarkhname
        End If
        If demo1 = 1 Then
            GroupBox9.Visible = True
            GroupBox9.BringToFront()
            If close_lan = "1" Then
                tarkhname = "نسخة عرض محدودة"
            ElseIf close_lan = "2" Then
                tarkhname = "Demo Version limited "
            ElseIf close_lan = "3" Then
                tarkhname = "نسخة عرض محدودة"
            End If
        ElseIf demo1 = "0" Then
            GroupBox9.Visible = False
        End If
        ButtonItem1204_Click(sender, e)
    End Sub

    ''' <summary>
    ''' While the pointer is over Label57, this sets Label50, Label56, Label58 and Label214 to bold
    ''' navy Arial. The size follows close_lan: 12.75 points for "1" and "3", 9.75 for "2", and no
    ''' change for any other value. A new Font object is created for each label on every mouse-move
    ''' event.
    ''' </summary>
    Private Sub Label57_MouseMove(sender As Object, e As MouseEventArgs) Handles Label57.MouseMove
        If close_lan = "1" Then
            Label50.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label50.ForeColor = Color.Navy
            Label56.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label56.ForeColor = Color.Navy
            Label58.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label58.ForeColor = Color.Navy
            Label214.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label214.ForeColor = Color.Navy
        ElseIf close_lan = "2" Then
            Label50.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label50.ForeColor = Color.Navy
            Label56.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label56.ForeColor = Color.Navy
            Label58.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label58.ForeColor = Color.Navy
            Label214.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label214.ForeColor = Color.Navy
        ElseIf close_lan = "3" Then
            Label50.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label50.ForeColor = Color.Navy
            Label56.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label56.ForeColor = Color.Navy
            Label58.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label58.ForeColor = Color.Navy
            Label214.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label214.ForeColor = Color.Navy
        End If

    End Sub

    ''' <summary>
    ''' Each label passes colr its own fixed number, and the numbers run consecutively within each
    ''' group: 39 to 42 here, 43 to 55 for the Label67 group and 56 to 59 for the Label2 group.
    ''' </summary>
    Private Sub Label56_MouseMove(sender As Object, e As MouseEventArgs) Handles Label56.MouseMove
        colr(39)
    End Sub

    Private Sub Label50_MouseMove(sender As Object, e As MouseEventArgs) Handles Label50.MouseMove
        colr(40)
    End Sub

    Private Sub Label58_MouseMove(sender As Object, e As MouseEventArgs) Handles Label58.MouseMove
        colr(41)
    End Sub

    Private Sub Label214_MouseMove(sender As Object, e As MouseEventArgs) Handles Label214.MouseMove
        colr(42)
    End Sub
    ''' <summary>
    ''' Same demo check as Label56_Click, then forwards to ButtonItem0601_Click.
    ''' </summary>
    Private Sub Label67_Click(sender As Object, e As EventArgs) Handles Label67.Click
        chyuio()
        If demo1 = 1 And drive_bak <> "" Then
            demo1 = Gf1(drive_bak)
            ToolStripStatusLabel2.Text = tarkhname
        End If
        If demo1 = 1 Then
            GroupBox9.Visible = True
            GroupBox9.BringToFront()
            If close_lan = "1" Then
                tarkhname = "نسخة عرض محدودة"
            ElseIf close_lan = "2" Then
                tarkhname = "Demo Version limited "
            ElseIf close_lan = "3" Then
                tarkhname = "نسخة عرض محدودة"
            End If
        ElseIf demo1 = "0" Then
            GroupBox9.Visible = False
        End If
        ButtonItem0601_Click(sender, e)
    End Sub

    ''' <summary>
    ''' desk_b is set to "1" before forwarding, so ButtonItem0602_Click already sees it when called
    ''' from this label. The plain forwarding handlers below change no state themselves.
    ''' </summary>
    Private Sub Label65_Click(sender As Object, e As EventArgs) Handles Label65.Click
        desk_b = "1"
        ButtonItem0602_Click(sender, e)
    End Sub

    Private Sub Label166_Click(sender As Object, e As EventArgs) Handles Label166.Click
        ButtonItem0603_Click(sender, e)
    End Sub

    Private Sub Label64_Click(sender As Object, e As EventArgs) Handles Label64.Click
        ButtonItem0604_Click(sender, e)
    End Sub

    Private Sub Label70_Click(sender As Object, e As EventArgs) Handles Label70.Click
        ButtonItem0605_Click(sender, e)
    End Sub

    Private Sub Label71_Click(sender As Object, e As EventArgs) Handles Label71.Click
        ButtonItem0606_Click(sender, e)
    End Sub

    Private Sub Label62_Click(sender As Object, e As EventArgs) Handles Label62.Click
        ButtonItem0607_Click(sender, e)
    End Sub

    Private Sub Label63_Click(sender As Object, e As EventArgs) Handles Label63.Click
        ButtonItem0608_Click(sender, e)
    End Sub

    Private Sub Label66_Click(sender As Object, e As EventArgs) Handles Label66.Click
        ButtonItem0609_Click(sender, e)
    End Sub

    Private Sub Label216_Click(sender As Object, e As EventArgs) Handles Label216.Click
        ButtonItem0610_Click(sender, e)
    End Sub

    Private Sub Label138_Click(sender As Object, e As EventArgs) Handles Label138.Click
        ButtonItem0612_Click(sender, e)
    End Sub

    Private Sub Label139_Click(sender As Object, e As EventArgs) Handles Label139.Click
        ButtonItem0613_Click(sender, e)
    End Sub

    Private Sub Label67_MouseMove(sender As Object, e As MouseEventArgs) Handles Label67.MouseMove
        colr(43)
    End Sub

    Private Sub Label65_MouseMove(sender As Object, e As MouseEventArgs) Handles Label65.MouseMove
        colr(44)
    End Sub

    Private Sub Label166_MouseMove(sender As Object, e As MouseEventArgs) Handles Label166.MouseMove
        colr(45)
    End Sub

    Private Sub Label64_MouseMove(sender As Object, e As MouseEventArgs) Handles Label64.MouseMove
        colr(46)
    End Sub

    Private Sub Label70_MouseMove(sender As Object, e As MouseEventArgs) Handles Label70.MouseMove
        colr(47)
    End Sub

    Private Sub Label71_MouseMove(sender As Object, e As MouseEventArgs) Handles Label71.MouseMove
        colr(48)
    End Sub

    Private Sub Label62_MouseMove(sender As Object, e As MouseEventArgs) Handles Label62.MouseMove
        colr(49)
    End Sub

    Private Sub Label63_MouseMove(sender As Object, e As MouseEventArgs) Handles Label63.MouseMove
        colr(50)
    End Sub

    Private Sub Label66_MouseMove(sender As Object, e As MouseEventArgs) Handles Label66.MouseMove
        colr(51)
    End Sub

    Private Sub Label138_MouseMove(sender As Object, e As MouseEventArgs) Handles Label138.MouseMove
        colr(52)
    End Sub

    Private Sub Label139_MouseMove(sender As Object, e As MouseEventArgs) Handles Label139.MouseMove
        colr(53)
    End Sub

    Private Sub Label167_MouseMove(sender As Object, e As MouseEventArgs) Handles Label167.MouseMove
        colr(54)
    End Sub

    Private Sub Label216_MouseMove(sender As Object, e As MouseEventArgs) Handles Label216.MouseMove
        colr(55)
    End Sub

    ''' <summary>
    ''' Same restyling as Label57_MouseMove, but for Label2, Label17, Label18 and Label19. Here
    ''' close_lan "2" uses 12 points instead of 9.75.
    ''' </summary>
    Private Sub Label20_MouseMove(sender As Object, e As MouseEventArgs) Handles Label20.MouseMove
        If close_lan = "1" Then
            Label2.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label2.ForeColor = Color.Navy
            Label17.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label17.ForeColor = Color.Navy
            Label18.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label18.ForeColor = Color.Navy
            Label19.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label19.ForeColor = Color.Navy
        ElseIf close_lan = "2" Then
            Label2.Font = New Font("Arial", 12, FontStyle.Bold)
            Label2.ForeColor = Color.Navy
            Label17.Font = New Font("Arial", 12, FontStyle.Bold)
            Label17.ForeColor = Color.Navy
            Label18.Font = New Font("Arial", 12, FontStyle.Bold)
            Label18.ForeColor = Color.Navy
            Label19.Font = New Font("Arial", 12, FontStyle.Bold)
            Label19.ForeColor = Color.Navy
        ElseIf close_lan = "3" Then
            Label2.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label2.ForeColor = Color.Navy
            Label17.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label17.ForeColor = Color.Navy
            Label18.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label18.ForeColor = Color.Navy
            Label19.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label19.ForeColor = Color.Navy
        End If

    End Sub

    Private Sub Label2_MouseMove(sender As Object, e As MouseEventArgs) Handles Label2.MouseMove
        colr(56)
    End Sub

    Private Sub Label17_MouseMove(sender As Object, e As MouseEventArgs) Handles Label17.MouseMove
        colr(57)
    End Sub

    Private Sub Label18_MouseMove(sender As Object, e As MouseEventArgs) Handles Label18.MouseMove
        colr(58)
    End Sub

    Private Sub Label19_MouseMove(sender As Object, e As MouseEventArgs) Handles Label19.MouseMove
        colr(59)
    End Sub

    ''' <summary>
    ''' Process11_Exited is called directly and Form61 is shown non-modally, both before the
    ''' Process9_Exited step.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Process11_Exited(sender, e)
        Dim frm61 As Form61 = New Form61()
        frm61.Show()
        ' Status_Drarador is "OUT" only while Process9_Exited runs. If that call throws, the empty
        ' Catch leaves it at "OUT" instead of "NOTHING".
        Try
            Status_Drarador = "OUT"
            Process9_Exited(sender, e)
            Status_Drarador = "NOTHING"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Me.GroupBox6.Visible = False
    End Sub

    ''' <summary>
    ''' Every click creates and shows a new non-modal Form59 instance.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim frm59 As Form59 = New Form59()
        frm59.Show()
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        ButtonItem0107_Click(sender, e)

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        GroupBox9.Visible = False
    End Sub

    ''' <summary>
    ''' ButtonX1 runs the same routine that handles the Process5.Exited event.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        Process5_Exited(sender, e)
    End Sub
    ''' <summary>
    ''' The steps run in a fixed order: hide GroupBox11, run ButtonItem0103_Click, close the
    ''' connection of oCmd_CSQD, call delet_data_qui with "qui", then restart path_drarador. An
    ''' exception in any outer step silently skips everything after it, including the restart.
    ''' </summary>
    Private Sub Process5_Exited(sender As Object, e As EventArgs) Handles Process5.Exited

        Try
            GroupBox11.Visible = False
            ButtonItem0103_Click(sender, e)

            oCmd_CSQD.Connection.Close()
            delet_data_qui("qui")
            Try
                ' If Process.Start throws, close_ii keeps its value, Application.Exit is not
                ' reached and the application stays open.
                Process.Start(path_drarador)
                ' close_ii is set to 2 before Application.Exit, so code that runs while the forms
                ' close already sees the new value.
                close_ii = 2
                Application.Exit()
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' GroupBox12 is hidden before a new Form81 is shown non-modally.
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Me.GroupBox12.Visible = False
        Dim frm81 As Form81 = New Form81()
        frm81.Show()
    End Sub

    ''' <summary>
    ''' Both inputs are cleared, and GroupBox4 is placed at top1 and at half of DataGridView1's
    ''' width. Left is an Integer, so the Double from "/" is rounded half to even: a width of 801
    ''' gives 400.5, which becomes 400. Focus goes to TextBox10.
    ''' </summary>
    Private Sub Label21_Click(sender As Object, e As EventArgs) Handles Label21.Click
        TextBox9.Text = ""
        TextBox10.Text = ""
        GroupBox4.Top = top1
        GroupBox4.Left = DataGridView1.Width / 2
        GroupBox4.Visible = True
        GroupBox4.BringToFront()
        TextBox10.Focus()
    End Sub

    Private Sub TextBox9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox9.KeyPress
        ' Enter (character 13) runs Button9_Click and Escape (character 27) runs Button8_Click.
        ' TextBox10 handles keys the same way, so both boxes in GroupBox4 respond identically.
        If e.KeyChar = Chr(13) Then
            Button9_Click(sender, e)

        End If
        If e.KeyChar = Chr(27) Then
            Button8_Click(sender, e)
        End If
    End Sub

    Private Sub TextBox10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox10.KeyPress
        If e.KeyChar = Chr(13) Then
            Button9_Click(sender, e)

        End If
        If e.KeyChar = Chr(27) Then
            Button8_Click(sender, e)
        End If
    End Sub
End Class
