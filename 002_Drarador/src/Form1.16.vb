' Gives the form's side-menu labels hover styling and click behaviour. Moving the mouse over a
' group's header label (Label162, Label49, Label43 or Label109) restores every item label in that
' group to bold Navy Arial. The font size depends on the language code in close_lan. Moving over
' an item label passes that item's own index to colr. Clicking an item label calls the matching
' ButtonItem handler with the same sender and arguments, so label and menu button share one code
' path. Label197's click first runs a demo-mode check that can show GroupBox9 and set tarkhname
' before it forwards.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports Microsoft.Reporting.WinForms
Imports System.Data.OleDb
Imports System.Management
Imports DevComponents
Imports DevComponents.DotNetBar
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the first group to its plain style: Label87–Label93 and Label16. Each restyled label
    ''' gets a new bold Arial font, sized by close_lan, and its colour goes back to Navy. Moving
    ''' from an item onto this header therefore undoes whatever colr applied to that item.
    ''' </summary>
    Private Sub Label162_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label162.MouseMove
        ' Codes "1" and "3" both use 12.75 pt and "2" uses 9.75 pt. For example, close_lan = "2"
        ' gives every label here 9.75 pt. Any other value matches no branch, so the labels keep
        ' their current font and colour.
        If close_lan = "1" Then
            Label87.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label87.ForeColor = Color.Navy
            Label88.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label88.ForeColor = Color.Navy
            Label89.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label89.ForeColor = Color.Navy
            Label90.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label90.ForeColor = Color.Navy
            Label93.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label93.ForeColor = Color.Navy
            Label92.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label92.ForeColor = Color.Navy
            Label91.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label91.ForeColor = Color.Navy
            Label16.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label16.ForeColor = Color.Navy





        ElseIf close_lan = "2" Then
            Label87.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label87.ForeColor = Color.Navy
            Label88.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label88.ForeColor = Color.Navy
            Label89.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label89.ForeColor = Color.Navy
            Label90.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label90.ForeColor = Color.Navy
            Label93.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label93.ForeColor = Color.Navy
            Label92.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label92.ForeColor = Color.Navy
            Label91.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label91.ForeColor = Color.Navy
            Label16.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label16.ForeColor = Color.Navy




        ElseIf close_lan = "3" Then
            Label87.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label87.ForeColor = Color.Navy
            Label88.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label88.ForeColor = Color.Navy
            Label89.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label89.ForeColor = Color.Navy
            Label90.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label90.ForeColor = Color.Navy
            Label93.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label93.ForeColor = Color.Navy
            Label92.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label92.ForeColor = Color.Navy
            Label91.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label91.ForeColor = Color.Navy
            Label16.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label16.ForeColor = Color.Navy


        End If
    End Sub

    ''' <summary>
    ''' The number passed to colr identifies the hovered item. This group uses 1 to 7 in label
    ''' order, and Label16 uses 60. Changing a number here changes which item colr treats as active.
    ''' </summary>
    Private Sub Label87_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label87.MouseMove
        colr(1)
    End Sub

    Private Sub Label88_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label88.MouseMove

        colr(2)
    End Sub

    Private Sub Label89_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label89.MouseMove

        colr(3)
    End Sub

    Private Sub Label90_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label90.MouseMove
        colr(4)
    End Sub

    Private Sub Label93_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label93.MouseMove
        colr(5)
    End Sub

    Private Sub Label92_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label92.MouseMove
        colr(6)
    End Sub

    Private Sub Label91_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label91.MouseMove
        colr(7)
    End Sub

    Private Sub Label16_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label16.MouseMove
        colr(60)
    End Sub

    ''' <summary>
    ''' Same reset as the Label162 header, for the second group: Label59, Label45, Label46 and
    ''' Label47. It uses the same close_lan size rule.
    ''' </summary>
    Private Sub Label49_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label49.MouseMove

        If close_lan = "1" Then

            Label59.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label59.ForeColor = Color.Navy
            Label45.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label45.ForeColor = Color.Navy
            Label46.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label46.ForeColor = Color.Navy
            Label47.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label47.ForeColor = Color.Navy

        ElseIf close_lan = "2" Then

            Label59.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label59.ForeColor = Color.Navy
            Label45.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label45.ForeColor = Color.Navy
            Label46.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label46.ForeColor = Color.Navy
            Label47.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label47.ForeColor = Color.Navy

        ElseIf close_lan = "3" Then


            Label59.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label59.ForeColor = Color.Navy
            Label45.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label45.ForeColor = Color.Navy
            Label46.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label46.ForeColor = Color.Navy
            Label47.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label47.ForeColor = Color.Navy

        End If
    End Sub

    ''' <summary>
    ''' Indexes in this group do not follow screen or name order: Label59 → 11, Label45 → 10,
    ''' Label46 → 8, Label47 → 9. Keep each label paired with its number when editing.
    ''' </summary>
    Private Sub Label59_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label59.MouseMove
        colr(11)
    End Sub

    Private Sub Label45_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label45.MouseMove
        colr(10)
    End Sub

    Private Sub Label46_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label46.MouseMove
        colr(8)
    End Sub

    Private Sub Label47_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label47.MouseMove
        colr(9)
    End Sub

    Private Sub Label213_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        colr(12)
    End Sub

    ''' <summary>
    ''' Each click handler here only forwards to a ButtonItem handler, passing sender and e
    ''' unchanged. That handler therefore sees this Label as its sender, not a ButtonItem. Label47 →
    ''' 0201, Label46 → 0202, Label59 → 0203, Label45 → 0204.
    ''' </summary>
    Private Sub Label47_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label47.Click
        ButtonItem0201_Click(sender, e)
    End Sub

    Private Sub Label46_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label46.Click
        ButtonItem0202_Click(sender, e)
    End Sub

    Private Sub Label59_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label59.Click
        ButtonItem0203_Click(sender, e)
    End Sub

    Private Sub Label45_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label45.Click
        ButtonItem0204_Click(sender, e)
    End Sub

    Private Sub Label213_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ButtonItem0205_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Third-group clicks forward to ButtonItem0301–0307: Label40, Label133, Label39, Label42,
    ''' Label41, Label129, Label199 in that order.
    ''' </summary>
    Private Sub Label40_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label40.Click
        ButtonItem0301_Click(sender, e)
    End Sub

    Private Sub Label133_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label133.Click
        ButtonItem0302_Click(sender, e)
    End Sub

    Private Sub Label39_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label39.Click
        ButtonItem0303_Click(sender, e)
    End Sub

    Private Sub Label42_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label42.Click
        ButtonItem0304_Click(sender, e)
    End Sub

    Private Sub Label41_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label41.Click
        ButtonItem0305_Click(sender, e)
    End Sub

    Private Sub Label129_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label129.Click
        ButtonItem0306_Click(sender, e)
    End Sub

    Private Sub Label199_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label199.Click
        ButtonItem0307_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Header reset for the third group: Label39–Label42, Label129, Label133 and Label199. The
    ''' sizes follow close_lan as in the other headers: 12.75 pt for "1" and "3", 9.75 pt for "2".
    ''' </summary>
    Private Sub Label43_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label43.MouseMove
        If close_lan = "1" Then
            Label39.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label39.ForeColor = Color.Navy
            Label40.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label40.ForeColor = Color.Navy
            Label41.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label41.ForeColor = Color.Navy
            Label42.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label42.ForeColor = Color.Navy
            Label129.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label129.ForeColor = Color.Navy
            Label133.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label133.ForeColor = Color.Navy
            Label199.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label199.ForeColor = Color.Navy


        ElseIf close_lan = "2" Then
            Label39.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label39.ForeColor = Color.Navy
            Label40.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label40.ForeColor = Color.Navy
            Label41.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label41.ForeColor = Color.Navy
            Label42.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label42.ForeColor = Color.Navy
            Label129.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label129.ForeColor = Color.Navy
            Label133.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label133.ForeColor = Color.Navy
            Label199.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label199.ForeColor = Color.Navy

        ElseIf close_lan = "3" Then
            Label39.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label39.ForeColor = Color.Navy
            Label40.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label40.ForeColor = Color.Navy
            Label41.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label41.ForeColor = Color.Navy
            Label42.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label42.ForeColor = Color.Navy
            Label129.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label129.ForeColor = Color.Navy
            Label133.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label133.ForeColor = Color.Navy
            Label199.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label199.ForeColor = Color.Navy


        End If

    End Sub

    ''' <summary>
    ''' Third-group indexes are 13 to 19. Label42 takes 15 and Label41 takes 16, so the order is not
    ''' by label number.
    ''' </summary>
    Private Sub Label39_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label39.MouseMove
        colr(13)
    End Sub

    Private Sub Label40_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label40.MouseMove
        colr(14)
    End Sub

    Private Sub Label42_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label42.MouseMove
        colr(15)
    End Sub

    Private Sub Label41_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label41.MouseMove
        colr(16)
    End Sub

    Private Sub Label129_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label129.MouseMove
        colr(17)
    End Sub

    Private Sub Label133_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label133.MouseMove
        colr(18)
    End Sub

    Private Sub Label199_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label199.MouseMove
        colr(19)
    End Sub
    ''' <summary>
    ''' Fourth-group clicks map to ButtonItem04xx handlers: Label222 → 0401, Label107 → 0402,
    ''' Label105 → 0403, Label195 → 0404, Label108 → 0405, Label106 → 0406.
    ''' </summary>
    Private Sub Label222_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label222.Click
        ButtonItem0401_Click(sender, e)
    End Sub

    Private Sub Label107_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label107.Click
        ButtonItem0402_Click(sender, e)
    End Sub
    Private Sub Label105_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label105.Click
        ButtonItem0403_Click(sender, e)
    End Sub

    Private Sub Label195_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label195.Click
        ButtonItem0404_Click(sender, e)
    End Sub

    Private Sub Label108_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label108.Click
        ButtonItem0405_Click(sender, e)
    End Sub
    Private Sub Label106_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label106.Click
        ButtonItem0406_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Label217 forwards to ButtonItem0409, not the next number in sequence.
    ''' </summary>
    Private Sub Label217_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label217.Click
        ButtonItem0409_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Label84 belongs to the fourth group's hover reset but forwards to ButtonItem54_Click rather
    ''' than to a 04xx handler.
    ''' </summary>
    Private Sub Label84_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label84.Click
        ButtonItem54_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Header reset for the fourth group. Besides the item labels, it also resets Label24 and
    ''' Label167, so those two return to plain style whenever the pointer crosses this header.
    ''' </summary>
    Private Sub Label109_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label109.MouseMove
        If close_lan = "1" Then
            Label108.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label108.ForeColor = Color.Navy
            Label107.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label107.ForeColor = Color.Navy
            Label217.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label217.ForeColor = Color.Navy
            Label222.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label222.ForeColor = Color.Navy
            Label106.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label106.ForeColor = Color.Navy
            Label105.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label105.ForeColor = Color.Navy
            Label195.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label195.ForeColor = Color.Navy
            Label84.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label84.ForeColor = Color.Navy
            Label24.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label24.ForeColor = Color.Navy
            Label167.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label167.ForeColor = Color.Navy


        ElseIf close_lan = "2" Then
            Label108.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label108.ForeColor = Color.Navy
            Label107.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label107.ForeColor = Color.Navy
            Label217.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label217.ForeColor = Color.Navy
            Label222.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label222.ForeColor = Color.Navy
            Label106.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label106.ForeColor = Color.Navy
            Label105.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label105.ForeColor = Color.Navy
            Label195.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label195.ForeColor = Color.Navy
            Label84.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label84.ForeColor = Color.Navy
            Label24.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label24.ForeColor = Color.Navy
            Label167.Font = New Font("Arial", 9.75, FontStyle.Bold)
            Label167.ForeColor = Color.Navy

        ElseIf close_lan = "3" Then
            Label108.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label108.ForeColor = Color.Navy
            Label107.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label107.ForeColor = Color.Navy
            Label217.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label217.ForeColor = Color.Navy
            Label222.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label222.ForeColor = Color.Navy
            Label106.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label106.ForeColor = Color.Navy
            Label105.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label105.ForeColor = Color.Navy
            Label195.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label195.ForeColor = Color.Navy
            Label84.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label84.ForeColor = Color.Navy
            Label24.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label24.ForeColor = Color.Navy
            Label167.Font = New Font("Arial", 12.75, FontStyle.Bold)
            Label167.ForeColor = Color.Navy

        End If

    End Sub

    ''' <summary>
    ''' Fourth-group hover indexes run from 20 to 27: Label108 → 20, Label107 → 21, Label106 → 22,
    ''' Label105 → 23, Label195 → 24, Label84 → 25, Label217 → 26, Label222 → 27.
    ''' </summary>
    Private Sub Label108_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label108.MouseMove
        colr(20)
    End Sub

    Private Sub Label107_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label107.MouseMove
        colr(21)
    End Sub

    Private Sub Label106_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label106.MouseMove
        colr(22)
    End Sub

    Private Sub Label105_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label105.MouseMove
        colr(23)
    End Sub

    Private Sub Label195_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label195.MouseMove
        colr(24)
    End Sub

    Private Sub Label84_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label84.MouseMove
        colr(25)
    End Sub

    Private Sub Label217_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label217.MouseMove
        colr(26)
    End Sub

    Private Sub Label222_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label222.MouseMove
        colr(27)
    End Sub
    ''' <summary>
    ''' Label24 uses index 61, outside the 20–27 range of its group. Its plain style is still
    ''' restored by the Label109 header.
    ''' </summary>
    Private Sub Label24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label24.MouseMove
        colr(61)
    End Sub

    ''' <summary>
    ''' Label14 passes index 62 to colr. None of the header handlers here resets Label14's font or
    ''' colour.
    ''' </summary>
    Private Sub Label14_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label14.MouseMove
        colr(62)
    End Sub

    ''' <summary>
    ''' Opens the item behind ButtonItem0701 after refreshing demo state. The steps run in order:
    ''' chyuio, an optional recheck of demo1 through Gf1, showing or hiding GroupBox9, and finally
    ''' the forward.
    ''' </summary>
    Private Sub Label197_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label197.Click
        chyuio()
        ' Gf1 is called only while demo1 is 1 and drive_bak is non-empty, and its result replaces
        ' demo1. A result other than 1 therefore skips the demo branch below in the same click.
        If demo1 = 1 And drive_bak <> "" Then
            demo1 = Gf1(drive_bak)
            ' This status text is set before the branch below reassigns tarkhname. The status bar
            ' therefore shows the value tarkhname held at this point, not the demo label written
            ' next.
            ToolStripStatusLabel2.Text = tarkhname
        End If
        ' demo1 = 1 raises GroupBox9 above the other controls. BringToFront keeps it from being
        ' hidden behind controls that overlap it.
        If demo1 = 1 Then
            GroupBox9.Visible = True
            GroupBox9.BringToFront()
            ' The demo caption follows the language code: "1" and "3" give the Arabic text and "2"
            ' the English "Demo Version limited ". Any other close_lan leaves tarkhname as it was.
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
        ' The forward happens whatever the demo outcome, so ButtonItem0701_Click runs with
        ' GroupBox9 either already shown or hidden.
        ButtonItem0701_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The remaining item clicks forward to ButtonItem0702–0711 in this order: Label54, Label52,
    ''' Label137, Label51, Label53, Label61, Label60, Label69, Label72, Label36. Unlike Label197,
    ''' these run no demo check first.
    ''' </summary>
    Private Sub Label54_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label54.Click
        ButtonItem0702_Click(sender, e)
    End Sub

    Private Sub Label52_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label52.Click
        ButtonItem0703_Click(sender, e)
    End Sub

    Private Sub Label137_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label137.Click
        ButtonItem0704_Click(sender, e)
    End Sub

    Private Sub Label51_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label51.Click
        ButtonItem0705_Click(sender, e)
    End Sub

    Private Sub Label53_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label53.Click
        ButtonItem0706_Click(sender, e)
    End Sub

    Private Sub Label61_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label61.Click
        ButtonItem0707_Click(sender, e)
    End Sub

    Private Sub Label60_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label60.Click
        ButtonItem0708_Click(sender, e)
    End Sub

    Private Sub Label69_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label69.Click
        ButtonItem0709_Click(sender, e)
    End Sub

    Private Sub Label72_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label72.Click
        ButtonItem0710_Click(sender, e)
    End Sub

    Private Sub Label36_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label36.Click
        ButtonItem0711_Click(sender, e)
    End Sub
End Class
