' Toggles form buttons between a chosen and a released state, with one Click handler per button.
' Each handler reads and writes only its own numbered field of Form30 and its own button. It tests
' the field for 0 or 1, flips it, and sets the background to Gold for 1 or Transparent for 0. The
' fields are the state that other members of the form can read to learn which buttons are chosen;
' the colors only display it. No handler calls or depends on another, so no order of calls is
' required.
Imports System.Math
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.FileIO
Imports System.Security.Cryptography
Partial Public Class Form30
    Inherits Form

    ''' <summary>
    ''' Toggles one button between chosen and released. The state lives in cli435; the Gold
    ''' background only mirrors it, so code that needs to know whether this button is chosen should
    ''' read the field, not the color. The Handles clause wires this method to Button435's Click
    ''' event, which requires Button435 to be declared WithEvents.
    ''' </summary>
    Private Sub Button435_Click(sender As Object, e As EventArgs) Handles Button435.Click
        ' Only the values 0 and 1 are acted on. If cli435 holds any other value, neither branch
        ' runs and the click changes neither the field nor the color, so any code that writes this
        ' field must keep it to 0 or 1. A field that starts at 0 makes the first click a
        ' selection.
        If cli435 = 0 Then
            ' The field and the color are changed together in each branch. Changing one without
            ' the other would leave the highlight showing a state the field does not hold.
            cli435 = 1
            ' Color.Gold has the ARGB values 255, 255, 215, 0, but it also carries its known-color
            ' identity, and Color's = operator compares that too. So Button435.BackColor =
            ' Color.FromArgb(255, 215, 0) is False even while the button looks gold. That is one
            ' more reason for other code to test cli435 rather than the color.
            Button435.BackColor = Color.Gold
        ElseIf cli435 = 1 Then
            ' This branch sits under ElseIf, so it is skipped on the same click that just set the
            ' field to 1. Splitting the two tests into separate If blocks would select and then
            ' release the button in one click, and every click would end with the field at 0.
            cli435 = 0
            ' Releasing always sets Transparent, whatever background the button had before it was
            ' first chosen, so the parent's background shows through a released button.
            Button435.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Same toggle as Button435_Click, for Button434 and cli434. When this pattern is copied for
    ''' another button, the Handles clause, both button references and all four field references
    ''' must be renamed together. A name left over from the source handler makes one button flip
    ''' another button's state or color.
    ''' </summary>
    Private Sub Button434_Click(sender As Object, e As EventArgs) Handles Button434.Click
        ' Click is also raised when the focused button is activated from the keyboard or through
        ' PerformClick, so those toggle the state exactly as a mouse click does.
        If cli434 = 0 Then
            ' Worked trace from 0: the first click sets cli434 to 1 with Gold, the second sets 0
            ' with Transparent, and the third sets 1 with Gold again. After n clicks from 0 the
            ' field equals n Mod 2, and the button is gold exactly when n is odd.
            cli434 = 1
            Button434.BackColor = Color.Gold
        ElseIf cli434 = 1 Then
            cli434 = 0
            ' Assigning BackColor raises BackColorChanged and makes the button repaint, so the
            ' released look shows at once without a call to Refresh or Invalidate.
            Button434.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' sender is never read, because the body names Button433 and cli433 directly. If a second
    ''' button were added to this Handles clause, clicks on that button would toggle Button433 and
    ''' cli433, not the button that was clicked.
    ''' </summary>
    Private Sub Button433_Click(sender As Object, e As EventArgs) Handles Button433.Click
        ' A disabled or hidden button raises no Click, so while Button433 cannot be clicked its
        ' field and background stay exactly as they were last set.
        If cli433 = 0 Then
            ' The field is written before the color. Any BackColorChanged handler on Button433
            ' runs inside the next assignment, so it already sees cli433 at its new value.
            cli433 = 1
            Button433.BackColor = Color.Gold
        ElseIf cli433 = 1 Then
            cli433 = 0
            Button433.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Each click on a Button raises Click, including both halves of a quick double click, so a
    ''' fast double tap selects and then releases again, leaving the state unchanged.
    ''' </summary>
    Private Sub Button442_Click(sender As Object, e As EventArgs) Handles Button442.Click
        ' Click fires only when the mouse button is both pressed and released over Button442.
        ' Pressing, then dragging off the button before releasing, leaves cli442 and the color
        ' unchanged.
        If cli442 = 0 Then
            cli442 = 1
            Button442.BackColor = Color.Gold
        ElseIf cli442 = 1 Then
            cli442 = 0
            Button442.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' The Handles clause is bound to the Button441 WithEvents field, not to one object. Assigning
    ''' a different Button to that field moves this handler to the new object, and setting the field
    ''' to Nothing disconnects it.
    ''' </summary>
    Private Sub Button441_Click(sender As Object, e As EventArgs) Handles Button441.Click
        If cli441 = 0 Then
            cli441 = 1
            Button441.BackColor = Color.Gold
        ElseIf cli441 = 1 Then
            cli441 = 0
            Button441.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' The Handles clause and both BackColor assignments refer to the control by its field name
    ''' Button440. Removing or renaming that field without updating all three stops the form from
    ''' compiling.
    ''' </summary>
    Private Sub Button440_Click(sender As Object, e As EventArgs) Handles Button440.Click
        If cli440 = 0 Then
            cli440 = 1
            Button440.BackColor = Color.Gold
        ElseIf cli440 = 1 Then
            cli440 = 0
            Button440.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Click handlers run one at a time on the UI thread, so nothing can change cli105 between the
    ''' test and the assignment below.
    ''' </summary>
    Private Sub Button105_Click(sender As Object, e As EventArgs) Handles Button105.Click
        ' Clicking Button105 with the mouse also gives it keyboard focus. A Space press right
        ' after a mouse click therefore raises Click a second time and takes cli105 from 1 back to
        ' 0.
        If cli105 = 0 Then
            cli105 = 1
            Button105.BackColor = Color.Gold
        ElseIf cli105 = 1 Then
            ' A control's properties may only be set on the thread that created it. Other code
            ' that resets cli105 and Button105's color from a worker thread has to marshal that
            ' work to the UI thread.
            cli105 = 0
            Button105.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button104_Click(sender As Object, e As EventArgs) Handles Button104.Click
        ' While each field holds only 0 or 1, chosen buttons can be counted by adding fields. For
        ' example, with Button104 chosen and Button103 and Button105 released, cli103 + cli104 +
        ' cli105 is 1.
        If cli104 = 0 Then
            cli104 = 1
            Button104.BackColor = Color.Gold
        ElseIf cli104 = 1 Then
            cli104 = 0
            Button104.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button103_Click(sender As Object, e As EventArgs) Handles Button103.Click
        ' Both branches leave cli103 at 0 or 1. Once the field starts at one of those values, this
        ' handler alone never moves it outside them.
        If cli103 = 0 Then
            cli103 = 1
            Button103.BackColor = Color.Gold
        ElseIf cli103 = 1 Then
            cli103 = 0
            ' Color.Transparent has an alpha of 0 and Color.Gold has 255. A released Button103
            ' therefore reports BackColor.A as 0, and a chosen one reports 255.
            Button103.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button112_Click(sender As Object, e As EventArgs) Handles Button112.Click
        ' A transparent button paints its parent's background, not any sibling control it
        ' overlaps. Where a released Button112 sits over another control, it shows the parent's
        ' color in that area.
        If cli112 = 0 Then
            cli112 = 1
            Button112.BackColor = Color.Gold
        ElseIf cli112 = 1 Then
            cli112 = 0
            Button112.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button111_Click(sender As Object, e As EventArgs) Handles Button111.Click
        ' Buttons do not affect each other's state. Clicking Button111 once and Button110 twice
        ' leaves cli111 at 1 with Gold and cli110 at 0 with Transparent, in whatever order those
        ' three clicks happen.
        If cli111 = 0 Then
            cli111 = 1
            Button111.BackColor = Color.Gold
        ElseIf cli111 = 1 Then
            cli111 = 0
            Button111.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button110_Click(sender As Object, e As EventArgs) Handles Button110.Click
        If cli110 = 0 Then
            cli110 = 1
            Button110.BackColor = Color.Gold
        ElseIf cli110 = 1 Then
            cli110 = 0
            Button110.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' The order of these handlers in the file has no effect. Each one runs only for the Click
    ''' event named in its own Handles clause, and each touches only its own field and button.
    ''' </summary>
    Private Sub Button609_Click(sender As Object, e As EventArgs) Handles Button609.Click
        If cli609 = 0 Then
            cli609 = 1
            Button609.BackColor = Color.Gold
        ElseIf cli609 = 1 Then
            cli609 = 0
            Button609.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button610_Click(sender As Object, e As EventArgs) Handles Button610.Click
        ' The ElseIf test is what lets stray values pass untouched. With a plain Else in its
        ' place, a value such as 2 in cli610 would release Button610 and set the field to 0
        ' instead of doing nothing.
        If cli610 = 0 Then
            cli610 = 1
            Button610.BackColor = Color.Gold
        ElseIf cli610 = 1 Then
            cli610 = 0
            Button610.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button611_Click(sender As Object, e As EventArgs) Handles Button611.Click
        ' Only the field is tested; Button611's current BackColor is never read. If other code
        ' paints the button some other color, the next click still replaces it with Gold or
        ' Transparent according to cli611.
        If cli611 = 0 Then
            cli611 = 1
            Button611.BackColor = Color.Gold
        ElseIf cli611 = 1 Then
            cli611 = 0
            Button611.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Every button keeps its own field, so choosing one button never releases another. Any limit
    ''' on how many may be chosen at once is not enforced here.
    ''' </summary>
    Private Sub Button623_Click(sender As Object, e As EventArgs) Handles Button623.Click
        If cli623 = 0 Then
            cli623 = 1
            Button623.BackColor = Color.Gold
        ElseIf cli623 = 1 Then
            cli623 = 0
            Button623.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button624_Click(sender As Object, e As EventArgs) Handles Button624.Click
        ' If cli624 is 1 and the button is gold, one click gives 0 and Transparent. Clicks on
        ' Button623 or Button625 in between leave that result as it is.
        If cli624 = 0 Then
            cli624 = 1
            Button624.BackColor = Color.Gold
        ElseIf cli624 = 1 Then
            cli624 = 0
            Button624.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button625_Click(sender As Object, e As EventArgs) Handles Button625.Click
        If cli625 = 0 Then
            cli625 = 1
            Button625.BackColor = Color.Gold
        ElseIf cli625 = 1 Then
            cli625 = 0
            Button625.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button119_Click(sender As Object, e As EventArgs) Handles Button119.Click
        ' The shared number ties each handler to one pair. Here Button119 and cli119 are the only
        ' control and field this handler writes.
        If cli119 = 0 Then
            cli119 = 1
            Button119.BackColor = Color.Gold
        ElseIf cli119 = 1 Then
            cli119 = 0
            Button119.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button118_Click(sender As Object, e As EventArgs) Handles Button118.Click
        If cli118 = 0 Then
            cli118 = 1
            Button118.BackColor = Color.Gold
        ElseIf cli118 = 1 Then
            cli118 = 0
            Button118.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button117_Click(sender As Object, e As EventArgs) Handles Button117.Click
        If cli117 = 0 Then
            cli117 = 1
            Button117.BackColor = Color.Gold
        ElseIf cli117 = 1 Then
            cli117 = 0
            Button117.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button126_Click(sender As Object, e As EventArgs) Handles Button126.Click
        If cli126 = 0 Then
            cli126 = 1
            Button126.BackColor = Color.Gold
        ElseIf cli126 = 1 Then
            cli126 = 0
            Button126.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button125_Click(sender As Object, e As EventArgs) Handles Button125.Click
        If cli125 = 0 Then
            cli125 = 1
            Button125.BackColor = Color.Gold
        ElseIf cli125 = 1 Then
            cli125 = 0
            Button125.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button124_Click(sender As Object, e As EventArgs) Handles Button124.Click
        If cli124 = 0 Then
            cli124 = 1
            Button124.BackColor = Color.Gold
        ElseIf cli124 = 1 Then
            cli124 = 0
            Button124.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button308_Click(sender As Object, e As EventArgs) Handles Button308.Click
        ' Three separate fields keep this row apart. Choosing Button308, Button307 and Button306
        ' and then releasing Button307 leaves cli308, cli307 and cli306 at 1, 0 and 1, each with
        ' its matching background.
        If cli308 = 0 Then
            cli308 = 1
            Button308.BackColor = Color.Gold
        ElseIf cli308 = 1 Then
            cli308 = 0
            Button308.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button307_Click(sender As Object, e As EventArgs) Handles Button307.Click
        If cli307 = 0 Then
            cli307 = 1
            Button307.BackColor = Color.Gold
        ElseIf cli307 = 1 Then
            cli307 = 0
            Button307.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button306_Click(sender As Object, e As EventArgs) Handles Button306.Click
        If cli306 = 0 Then
            cli306 = 1
            Button306.BackColor = Color.Gold
        ElseIf cli306 = 1 Then
            cli306 = 0
            Button306.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button133_Click(sender As Object, e As EventArgs) Handles Button133.Click
        If cli133 = 0 Then
            cli133 = 1
            Button133.BackColor = Color.Gold
        ElseIf cli133 = 1 Then
            cli133 = 0
            Button133.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button132_Click(sender As Object, e As EventArgs) Handles Button132.Click
        If cli132 = 0 Then
            cli132 = 1
            Button132.BackColor = Color.Gold
        ElseIf cli132 = 1 Then
            cli132 = 0
            Button132.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button131_Click(sender As Object, e As EventArgs) Handles Button131.Click
        If cli131 = 0 Then
            cli131 = 1
            Button131.BackColor = Color.Gold
        ElseIf cli131 = 1 Then
            cli131 = 0
            Button131.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button140_Click(sender As Object, e As EventArgs) Handles Button140.Click
        If cli140 = 0 Then
            cli140 = 1
            Button140.BackColor = Color.Gold
        ElseIf cli140 = 1 Then
            cli140 = 0
            Button140.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button139_Click(sender As Object, e As EventArgs) Handles Button139.Click
        If cli139 = 0 Then
            cli139 = 1
            Button139.BackColor = Color.Gold
        ElseIf cli139 = 1 Then
            cli139 = 0
            Button139.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button138_Click(sender As Object, e As EventArgs) Handles Button138.Click
        If cli138 = 0 Then
            cli138 = 1
            Button138.BackColor = Color.Gold
        ElseIf cli138 = 1 Then
            cli138 = 0
            Button138.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button147_Click(sender As Object, e As EventArgs) Handles Button147.Click
        If cli147 = 0 Then
            cli147 = 1
            Button147.BackColor = Color.Gold
        ElseIf cli147 = 1 Then
            cli147 = 0
            Button147.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button146_Click(sender As Object, e As EventArgs) Handles Button146.Click
        If cli146 = 0 Then
            cli146 = 1
            Button146.BackColor = Color.Gold
        ElseIf cli146 = 1 Then
            cli146 = 0
            Button146.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button145_Click(sender As Object, e As EventArgs) Handles Button145.Click
        If cli145 = 0 Then
            cli145 = 1
            Button145.BackColor = Color.Gold
        ElseIf cli145 = 1 Then
            cli145 = 0
            Button145.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button154_Click(sender As Object, e As EventArgs) Handles Button154.Click
        If cli154 = 0 Then
            cli154 = 1
            Button154.BackColor = Color.Gold
        ElseIf cli154 = 1 Then
            cli154 = 0
            Button154.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button153_Click(sender As Object, e As EventArgs) Handles Button153.Click
        If cli153 = 0 Then
            cli153 = 1
            Button153.BackColor = Color.Gold
        ElseIf cli153 = 1 Then
            cli153 = 0
            Button153.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button152_Click(sender As Object, e As EventArgs) Handles Button152.Click
        If cli152 = 0 Then
            cli152 = 1
            Button152.BackColor = Color.Gold
        ElseIf cli152 = 1 Then
            cli152 = 0
            Button152.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' The Handles clause already attaches this method to Button161's Click. If it were also
    ''' attached with AddHandler, each click would run it twice and end with cli161 back at its
    ''' starting value.
    ''' </summary>
    Private Sub Button161_Click(sender As Object, e As EventArgs) Handles Button161.Click
        If cli161 = 0 Then
            cli161 = 1
            Button161.BackColor = Color.Gold
        ElseIf cli161 = 1 Then
            cli161 = 0
            Button161.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button160_Click(sender As Object, e As EventArgs) Handles Button160.Click
        If cli160 = 0 Then
            cli160 = 1
            Button160.BackColor = Color.Gold
        ElseIf cli160 = 1 Then
            cli160 = 0
            Button160.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button159_Click(sender As Object, e As EventArgs) Handles Button159.Click
        If cli159 = 0 Then
            cli159 = 1
            Button159.BackColor = Color.Gold
        ElseIf cli159 = 1 Then
            cli159 = 0
            Button159.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button406_Click(sender As Object, e As EventArgs) Handles Button406.Click
        ' Worked example for this row, starting with all three fields at 0: clicking Button406,
        ' then Button404, then Button406 again leaves cli406 at 0, cli405 at 0 and cli404 at 1.
        ' Only Button404 stays gold.
        If cli406 = 0 Then
            cli406 = 1
            Button406.BackColor = Color.Gold
        ElseIf cli406 = 1 Then
            cli406 = 0
            Button406.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button405_Click(sender As Object, e As EventArgs) Handles Button405.Click
        If cli405 = 0 Then
            cli405 = 1
            Button405.BackColor = Color.Gold
        ElseIf cli405 = 1 Then
            cli405 = 0
            Button405.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button404_Click(sender As Object, e As EventArgs) Handles Button404.Click
        If cli404 = 0 Then
            cli404 = 1
            Button404.BackColor = Color.Gold
        ElseIf cli404 = 1 Then
            cli404 = 0
            Button404.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button168_Click(sender As Object, e As EventArgs) Handles Button168.Click
        If cli168 = 0 Then
            cli168 = 1
            Button168.BackColor = Color.Gold
        ElseIf cli168 = 1 Then
            cli168 = 0
            Button168.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button167_Click(sender As Object, e As EventArgs) Handles Button167.Click
        If cli167 = 0 Then
            cli167 = 1
            Button167.BackColor = Color.Gold
        ElseIf cli167 = 1 Then
            cli167 = 0
            Button167.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button166_Click(sender As Object, e As EventArgs) Handles Button166.Click
        If cli166 = 0 Then
            cli166 = 1
            Button166.BackColor = Color.Gold
        ElseIf cli166 = 1 Then
            cli166 = 0
            Button166.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button175_Click(sender As Object, e As EventArgs) Handles Button175.Click
        If cli175 = 0 Then
            cli175 = 1
            Button175.BackColor = Color.Gold
        ElseIf cli175 = 1 Then
            cli175 = 0
            Button175.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button174_Click(sender As Object, e As EventArgs) Handles Button174.Click
        If cli174 = 0 Then
            cli174 = 1
            Button174.BackColor = Color.Gold
        ElseIf cli174 = 1 Then
            cli174 = 0
            Button174.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button173_Click(sender As Object, e As EventArgs) Handles Button173.Click
        If cli173 = 0 Then
            cli173 = 1
            Button173.BackColor = Color.Gold
        ElseIf cli173 = 1 Then
            cli173 = 0
            Button173.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button182_Click(sender As Object, e As EventArgs) Handles Button182.Click
        ' A Button raises Click only for the left mouse button. Right-clicking or middle-clicking
        ' Button182 leaves cli182 and its background unchanged.
        If cli182 = 0 Then
            cli182 = 1
            Button182.BackColor = Color.Gold
        ElseIf cli182 = 1 Then
            cli182 = 0
            Button182.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button181_Click(sender As Object, e As EventArgs) Handles Button181.Click
        If cli181 = 0 Then
            cli181 = 1
            Button181.BackColor = Color.Gold
        ElseIf cli181 = 1 Then
            cli181 = 0
            Button181.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button180_Click(sender As Object, e As EventArgs) Handles Button180.Click
        If cli180 = 0 Then
            cli180 = 1
            Button180.BackColor = Color.Gold
        ElseIf cli180 = 1 Then
            cli180 = 0
            Button180.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button189_Click(sender As Object, e As EventArgs) Handles Button189.Click
        If cli189 = 0 Then
            cli189 = 1
            Button189.BackColor = Color.Gold
        ElseIf cli189 = 1 Then
            cli189 = 0
            Button189.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button188_Click(sender As Object, e As EventArgs) Handles Button188.Click
        If cli188 = 0 Then
            cli188 = 1
            Button188.BackColor = Color.Gold
        ElseIf cli188 = 1 Then
            cli188 = 0
            Button188.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button187_Click(sender As Object, e As EventArgs) Handles Button187.Click
        If cli187 = 0 Then
            cli187 = 1
            Button187.BackColor = Color.Gold
        ElseIf cli187 = 1 Then
            cli187 = 0
            Button187.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button196_Click(sender As Object, e As EventArgs) Handles Button196.Click
        If cli196 = 0 Then
            cli196 = 1
            Button196.BackColor = Color.Gold
        ElseIf cli196 = 1 Then
            cli196 = 0
            Button196.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button195_Click(sender As Object, e As EventArgs) Handles Button195.Click
        If cli195 = 0 Then
            cli195 = 1
            Button195.BackColor = Color.Gold
        ElseIf cli195 = 1 Then
            cli195 = 0
            Button195.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button194_Click(sender As Object, e As EventArgs) Handles Button194.Click
        If cli194 = 0 Then
            cli194 = 1
            Button194.BackColor = Color.Gold
        ElseIf cli194 = 1 Then
            cli194 = 0
            Button194.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button203_Click(sender As Object, e As EventArgs) Handles Button203.Click
        ' e is not read. Whether Button203 was clicked with the mouse, the keyboard or
        ' PerformClick, the outcome depends only on the current value of cli203.
        If cli203 = 0 Then
            cli203 = 1
            Button203.BackColor = Color.Gold
        ElseIf cli203 = 1 Then
            cli203 = 0
            Button203.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button202_Click(sender As Object, e As EventArgs) Handles Button202.Click
        If cli202 = 0 Then
            cli202 = 1
            Button202.BackColor = Color.Gold
        ElseIf cli202 = 1 Then
            cli202 = 0
            Button202.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button201_Click(sender As Object, e As EventArgs) Handles Button201.Click
        If cli201 = 0 Then
            cli201 = 1
            Button201.BackColor = Color.Gold
        ElseIf cli201 = 1 Then
            cli201 = 0
            Button201.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button210_Click(sender As Object, e As EventArgs) Handles Button210.Click
        If cli210 = 0 Then
            cli210 = 1
            Button210.BackColor = Color.Gold
        ElseIf cli210 = 1 Then
            cli210 = 0
            Button210.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button209_Click(sender As Object, e As EventArgs) Handles Button209.Click
        If cli209 = 0 Then
            cli209 = 1
            Button209.BackColor = Color.Gold
        ElseIf cli209 = 1 Then
            cli209 = 0
            Button209.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button208_Click(sender As Object, e As EventArgs) Handles Button208.Click
        If cli208 = 0 Then
            cli208 = 1
            Button208.BackColor = Color.Gold
        ElseIf cli208 = 1 Then
            cli208 = 0
            Button208.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button217_Click(sender As Object, e As EventArgs) Handles Button217.Click
        If cli217 = 0 Then
            cli217 = 1
            Button217.BackColor = Color.Gold
        ElseIf cli217 = 1 Then
            cli217 = 0
            Button217.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button216_Click(sender As Object, e As EventArgs) Handles Button216.Click
        If cli216 = 0 Then
            cli216 = 1
            Button216.BackColor = Color.Gold
        ElseIf cli216 = 1 Then
            cli216 = 0
            Button216.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button215_Click(sender As Object, e As EventArgs) Handles Button215.Click
        If cli215 = 0 Then
            cli215 = 1
            Button215.BackColor = Color.Gold
        ElseIf cli215 = 1 Then
            cli215 = 0
            Button215.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button224_Click(sender As Object, e As EventArgs) Handles Button224.Click
        ' Each queued click runs this handler to completion before the next one starts. Two clicks
        ' on Button224 are therefore two full steps, 0 to 1 and then 1 to 0, with no step lost or
        ' merged.
        If cli224 = 0 Then
            cli224 = 1
            Button224.BackColor = Color.Gold
        ElseIf cli224 = 1 Then
            cli224 = 0
            Button224.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button223_Click(sender As Object, e As EventArgs) Handles Button223.Click
        If cli223 = 0 Then
            cli223 = 1
            Button223.BackColor = Color.Gold
        ElseIf cli223 = 1 Then
            cli223 = 0
            Button223.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button222_Click(sender As Object, e As EventArgs) Handles Button222.Click
        If cli222 = 0 Then
            cli222 = 1
            Button222.BackColor = Color.Gold
        ElseIf cli222 = 1 Then
            cli222 = 0
            Button222.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' A second click on a chosen button is the only way this handler releases it. Code elsewhere
    ''' that resets cli560 to 0 must also set the background back to Transparent, or the button
    ''' stays gold while counted as released.
    ''' </summary>
    Private Sub Button560_Click(sender As Object, e As EventArgs) Handles Button560.Click
        If cli560 = 0 Then
            cli560 = 1
            Button560.BackColor = Color.Gold
        ElseIf cli560 = 1 Then
            cli560 = 0
            Button560.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button561_Click(sender As Object, e As EventArgs) Handles Button561.Click
        ' cli561 is a field of the form, not a property of Button561. Disposing or replacing the
        ' button leaves the field holding its last value.
        If cli561 = 0 Then
            cli561 = 1
            Button561.BackColor = Color.Gold
        ElseIf cli561 = 1 Then
            cli561 = 0
            Button561.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button562_Click(sender As Object, e As EventArgs) Handles Button562.Click
        If cli562 = 0 Then
            cli562 = 1
            Button562.BackColor = Color.Gold
        ElseIf cli562 = 1 Then
            cli562 = 0
            Button562.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button567_Click(sender As Object, e As EventArgs) Handles Button567.Click
        If cli567 = 0 Then
            cli567 = 1
            Button567.BackColor = Color.Gold
        ElseIf cli567 = 1 Then
            cli567 = 0
            Button567.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button568_Click(sender As Object, e As EventArgs) Handles Button568.Click
        If cli568 = 0 Then
            cli568 = 1
            Button568.BackColor = Color.Gold
        ElseIf cli568 = 1 Then
            cli568 = 0
            Button568.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button569_Click(sender As Object, e As EventArgs) Handles Button569.Click
        If cli569 = 0 Then
            cli569 = 1
            Button569.BackColor = Color.Gold
        ElseIf cli569 = 1 Then
            cli569 = 0
            Button569.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button589_Click(sender As Object, e As EventArgs) Handles Button589.Click
        If cli589 = 0 Then
            cli589 = 1
            Button589.BackColor = Color.Gold
        ElseIf cli589 = 1 Then
            cli589 = 0
            Button589.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button588_Click(sender As Object, e As EventArgs) Handles Button588.Click
        If cli588 = 0 Then
            cli588 = 1
            Button588.BackColor = Color.Gold
        ElseIf cli588 = 1 Then
            cli588 = 0
            Button588.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button587_Click(sender As Object, e As EventArgs) Handles Button587.Click
        If cli587 = 0 Then
            cli587 = 1
            Button587.BackColor = Color.Gold
        ElseIf cli587 = 1 Then
            cli587 = 0
            Button587.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button585_Click(sender As Object, e As EventArgs) Handles Button585.Click
        If cli585 = 0 Then
            cli585 = 1
            Button585.BackColor = Color.Gold
        ElseIf cli585 = 1 Then
            cli585 = 0
            Button585.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button584_Click(sender As Object, e As EventArgs) Handles Button584.Click
        If cli584 = 0 Then
            cli584 = 1
            Button584.BackColor = Color.Gold
        ElseIf cli584 = 1 Then
            cli584 = 0
            Button584.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button583_Click(sender As Object, e As EventArgs) Handles Button583.Click
        If cli583 = 0 Then
            cli583 = 1
            Button583.BackColor = Color.Gold
        ElseIf cli583 = 1 Then
            cli583 = 0
            Button583.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button581_Click(sender As Object, e As EventArgs) Handles Button581.Click
        If cli581 = 0 Then
            cli581 = 1
            Button581.BackColor = Color.Gold
        ElseIf cli581 = 1 Then
            cli581 = 0
            Button581.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button580_Click(sender As Object, e As EventArgs) Handles Button580.Click
        ' Clicks on different buttons may interleave freely. Starting from 0, the sequence
        ' Button581, Button580, Button581 ends with cli581 at 0 and cli580 at 1.
        If cli580 = 0 Then
            cli580 = 1
            Button580.BackColor = Color.Gold
        ElseIf cli580 = 1 Then
            cli580 = 0
            Button580.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button579_Click(sender As Object, e As EventArgs) Handles Button579.Click
        If cli579 = 0 Then
            cli579 = 1
            Button579.BackColor = Color.Gold
        ElseIf cli579 = 1 Then
            cli579 = 0
            Button579.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Setting the field to 1 without changing the color, or the reverse, breaks the pairing the
    ''' next click relies on. The next click tests only the field, so it would flip the color to
    ''' match the field rather than the highlight the user sees.
    ''' </summary>
    Private Sub Button231_Click(sender As Object, e As EventArgs) Handles Button231.Click
        If cli231 = 0 Then
            cli231 = 1
            Button231.BackColor = Color.Gold
        ElseIf cli231 = 1 Then
            cli231 = 0
            Button231.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button230_Click(sender As Object, e As EventArgs) Handles Button230.Click
        If cli230 = 0 Then
            cli230 = 1
            Button230.BackColor = Color.Gold
        ElseIf cli230 = 1 Then
            cli230 = 0
            Button230.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button229_Click(sender As Object, e As EventArgs) Handles Button229.Click
        If cli229 = 0 Then
            cli229 = 1
            Button229.BackColor = Color.Gold
        ElseIf cli229 = 1 Then
            cli229 = 0
            Button229.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button238_Click(sender As Object, e As EventArgs) Handles Button238.Click
        ' Nothing here limits how many buttons in a row are chosen at once. Button238, Button237
        ' and Button236 can all be gold together, and their fields then add up to 3.
        If cli238 = 0 Then
            cli238 = 1
            Button238.BackColor = Color.Gold
        ElseIf cli238 = 1 Then
            cli238 = 0
            Button238.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button237_Click(sender As Object, e As EventArgs) Handles Button237.Click
        If cli237 = 0 Then
            cli237 = 1
            Button237.BackColor = Color.Gold
        ElseIf cli237 = 1 Then
            cli237 = 0
            Button237.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button236_Click(sender As Object, e As EventArgs) Handles Button236.Click
        If cli236 = 0 Then
            cli236 = 1
            Button236.BackColor = Color.Gold
        ElseIf cli236 = 1 Then
            cli236 = 0
            Button236.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button245_Click(sender As Object, e As EventArgs) Handles Button245.Click
        If cli245 = 0 Then
            cli245 = 1
            Button245.BackColor = Color.Gold
        ElseIf cli245 = 1 Then
            cli245 = 0
            Button245.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button244_Click(sender As Object, e As EventArgs) Handles Button244.Click
        If cli244 = 0 Then
            cli244 = 1
            Button244.BackColor = Color.Gold
        ElseIf cli244 = 1 Then
            cli244 = 0
            Button244.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button243_Click(sender As Object, e As EventArgs) Handles Button243.Click
        If cli243 = 0 Then
            cli243 = 1
            Button243.BackColor = Color.Gold
        ElseIf cli243 = 1 Then
            cli243 = 0
            Button243.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button252_Click(sender As Object, e As EventArgs) Handles Button252.Click
        If cli252 = 0 Then
            cli252 = 1
            Button252.BackColor = Color.Gold
        ElseIf cli252 = 1 Then
            cli252 = 0
            Button252.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button251_Click(sender As Object, e As EventArgs) Handles Button251.Click
        ' For a button whose field starts at 0 and is changed only by its own handler, any series
        ' of clicks leaves cli251 at 1 exactly when Button251.BackColor is Color.Gold, and at 0
        ' exactly when it is Color.Transparent.
        If cli251 = 0 Then
            cli251 = 1
            Button251.BackColor = Color.Gold
        ElseIf cli251 = 1 Then
            cli251 = 0
            Button251.BackColor = Color.Transparent
        End If
    End Sub

End Class
