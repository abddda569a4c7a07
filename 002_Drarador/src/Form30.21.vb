' Handles clicks on several groups of three buttons that each act as a one-of-three selector. Each
' group keeps its choice in one integer field holding 1, 2 or 3, and shows the choice by painting
' the chosen button gold and the other two transparent. Within a group the highest-numbered button
' writes 1, the middle one 2 and the lowest 3; for example, Button151, Button150 and Button149 set
' cli151 to 1, 2 and 3. A handler only acts when its field already holds 1, 2 or 3, so the field
' needs one of these values before the first click. Two Leave handlers keep TextBox319 and
' TextBox320 equal, with a floor of 40 on their value.
Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Management
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports zxing

Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the third choice of the cli144 group. Starting from 1, 2 or 3, the result is always
    ''' cli144 = 3 with Button142 gold and Button144 and Button143 transparent. A second click finds
    ''' cli144 already 3 and repeats the same assignments, so nothing visibly changes.
    ''' </summary>
    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        ' The three branches do identical work. The only effect of testing them is that a cli144
        ' outside 1..3, such as 0, skips the update entirely, leaving both the field and all three
        ' colours as they were.
        If cli144 = 1 Then
            cli144 = 3
            ' Both other buttons are cleared in the same step that paints Button142, so after the
            ' click exactly one button of the group is gold, whichever one was gold before.
            Button144.BackColor = Color.Transparent
            Button143.BackColor = Color.Transparent
            Button142.BackColor = Color.Gold
        ElseIf cli144 = 2 Then
            cli144 = 3
            Button144.BackColor = Color.Transparent
            Button143.BackColor = Color.Transparent
            Button142.BackColor = Color.Gold
        ElseIf cli144 = 3 Then
            cli144 = 3
            Button144.BackColor = Color.Transparent
            Button143.BackColor = Color.Transparent
            Button142.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Picks the first choice of the cli151 group. For example, with cli151 = 3 (Button149 gold), a
    ''' click sets cli151 = 1, paints Button151 gold and clears Button150 and Button149.
    ''' </summary>
    Private Sub Button151_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button151.Click
        ' If cli151 holds anything but 1, 2 or 3, no branch matches. Code reading cli151
        ' afterwards still sees the old value, and no button changes colour.
        If cli151 = 1 Then
            cli151 = 1
            Button151.BackColor = Color.Gold
            Button150.BackColor = Color.Transparent
            Button149.BackColor = Color.Transparent
        ElseIf cli151 = 2 Then
            cli151 = 1
            Button151.BackColor = Color.Gold
            Button150.BackColor = Color.Transparent
            Button149.BackColor = Color.Transparent
        ElseIf cli151 = 3 Then
            cli151 = 1
            Button151.BackColor = Color.Gold
            Button150.BackColor = Color.Transparent
            Button149.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the second choice of the cli151 group. Setting the field and all three colours
    ''' together keeps cli151 and the gold button in step, so the highlighted button always names
    ''' the stored value.
    ''' </summary>
    Private Sub Button150_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button150.Click
        ' From cli151 = 1 the click moves to 2. From 2 it rewrites the same state. From 3 it also
        ' lands on 2; the earlier value never changes the outcome.
        If cli151 = 1 Then
            cli151 = 2
            Button151.BackColor = Color.Transparent
            Button150.BackColor = Color.Gold
            Button149.BackColor = Color.Transparent
        ElseIf cli151 = 2 Then
            cli151 = 2
            Button151.BackColor = Color.Transparent
            Button150.BackColor = Color.Gold
            Button149.BackColor = Color.Transparent
        ElseIf cli151 = 3 Then
            cli151 = 2
            Button151.BackColor = Color.Transparent
            Button150.BackColor = Color.Gold
            Button149.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the third choice of the cli151 group. Button149 becomes the only gold button, and
    ''' cli151 ends at 3 from any valid starting value.
    ''' </summary>
    Private Sub Button149_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button149.Click
        If cli151 = 1 Then
            cli151 = 3
            Button151.BackColor = Color.Transparent
            Button150.BackColor = Color.Transparent
            Button149.BackColor = Color.Gold
        ElseIf cli151 = 2 Then
            cli151 = 3
            Button151.BackColor = Color.Transparent
            Button150.BackColor = Color.Transparent
            Button149.BackColor = Color.Gold
        ElseIf cli151 = 3 Then
            cli151 = 3
            Button151.BackColor = Color.Transparent
            Button150.BackColor = Color.Transparent
            Button149.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Picks the first choice of the cli432 group, made up of Button432, Button431 and Button430.
    ''' The field ends at 1 and only Button432 shows gold.
    ''' </summary>
    Private Sub Button432_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button432.Click
        ' As in every group here, the branch test only screens out values outside 1..3. Inside the
        ' range the previous value does not affect what is written.
        If cli432 = 1 Then
            cli432 = 1
            Button432.BackColor = Color.Gold
            Button431.BackColor = Color.Transparent
            Button430.BackColor = Color.Transparent
        ElseIf cli432 = 2 Then
            cli432 = 1
            Button432.BackColor = Color.Gold
            Button431.BackColor = Color.Transparent
            Button430.BackColor = Color.Transparent
        ElseIf cli432 = 3 Then
            cli432 = 1
            Button432.BackColor = Color.Gold
            Button431.BackColor = Color.Transparent
            Button430.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the second choice of the cli432 group. For example, with cli432 = 3, Button430 loses
    ''' its gold, Button431 gains it, and cli432 becomes 2.
    ''' </summary>
    Private Sub Button431_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button431.Click
        If cli432 = 1 Then
            cli432 = 2
            Button432.BackColor = Color.Transparent
            Button431.BackColor = Color.Gold
            Button430.BackColor = Color.Transparent
        ElseIf cli432 = 2 Then
            cli432 = 2
            Button432.BackColor = Color.Transparent
            Button431.BackColor = Color.Gold
            Button430.BackColor = Color.Transparent
        ElseIf cli432 = 3 Then
            cli432 = 2
            Button432.BackColor = Color.Transparent
            Button431.BackColor = Color.Gold
            Button430.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the third choice of the cli432 group. Clearing Button432 and Button431 here is what
    ''' stops two gold buttons from showing at once when the previous choice was 1 or 2.
    ''' </summary>
    Private Sub Button430_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button430.Click
        If cli432 = 1 Then
            cli432 = 3
            Button432.BackColor = Color.Transparent
            Button431.BackColor = Color.Transparent
            Button430.BackColor = Color.Gold
        ElseIf cli432 = 2 Then
            cli432 = 3
            Button432.BackColor = Color.Transparent
            Button431.BackColor = Color.Transparent
            Button430.BackColor = Color.Gold
        ElseIf cli432 = 3 Then
            cli432 = 3
            Button432.BackColor = Color.Transparent
            Button431.BackColor = Color.Transparent
            Button430.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Picks the first choice of the cli439 group, made up of Button439, Button438 and Button437.
    ''' cli439 ends at 1 with Button439 gold.
    ''' </summary>
    Private Sub Button439_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button439.Click
        ' A cli439 still at a value other than 1, 2 or 3 makes this click do nothing, so the group
        ' only responds once the field has been given a valid choice.
        If cli439 = 1 Then
            cli439 = 1
            Button439.BackColor = Color.Gold
            Button438.BackColor = Color.Transparent
            Button437.BackColor = Color.Transparent
        ElseIf cli439 = 2 Then
            cli439 = 1
            Button439.BackColor = Color.Gold
            Button438.BackColor = Color.Transparent
            Button437.BackColor = Color.Transparent
        ElseIf cli439 = 3 Then
            cli439 = 1
            Button439.BackColor = Color.Gold
            Button438.BackColor = Color.Transparent
            Button437.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the second choice of the cli439 group. cli439 becomes 2 and only Button438 is gold,
    ''' whether the earlier choice was 1, 2 or 3.
    ''' </summary>
    Private Sub Button438_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button438.Click
        If cli439 = 1 Then
            cli439 = 2
            Button439.BackColor = Color.Transparent
            Button438.BackColor = Color.Gold
            Button437.BackColor = Color.Transparent
        ElseIf cli439 = 2 Then
            cli439 = 2
            Button439.BackColor = Color.Transparent
            Button438.BackColor = Color.Gold
            Button437.BackColor = Color.Transparent
        ElseIf cli439 = 3 Then
            cli439 = 2
            Button439.BackColor = Color.Transparent
            Button438.BackColor = Color.Gold
            Button437.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the third choice of the cli439 group. For example, with cli439 = 1, the click clears
    ''' Button439, leaves Button438 transparent, paints Button437 gold and stores 3.
    ''' </summary>
    Private Sub Button437_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button437.Click
        If cli439 = 1 Then
            cli439 = 3
            Button439.BackColor = Color.Transparent
            Button438.BackColor = Color.Transparent
            Button437.BackColor = Color.Gold
        ElseIf cli439 = 2 Then
            cli439 = 3
            Button439.BackColor = Color.Transparent
            Button438.BackColor = Color.Transparent
            Button437.BackColor = Color.Gold
        ElseIf cli439 = 3 Then
            cli439 = 3
            Button439.BackColor = Color.Transparent
            Button438.BackColor = Color.Transparent
            Button437.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Picks the first choice of the cli158 group, made up of Button158, Button157 and Button156.
    ''' The field is set to 1 and Button158 is the only gold button.
    ''' </summary>
    Private Sub Button158_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button158.Click
        ' When cli158 is already 1, this branch rewrites the same value and colours, so repeated
        ' clicks on the same button are harmless.
        If cli158 = 1 Then
            cli158 = 1
            Button158.BackColor = Color.Gold
            Button157.BackColor = Color.Transparent
            Button156.BackColor = Color.Transparent
        ElseIf cli158 = 2 Then
            cli158 = 1
            Button158.BackColor = Color.Gold
            Button157.BackColor = Color.Transparent
            Button156.BackColor = Color.Transparent
        ElseIf cli158 = 3 Then
            cli158 = 1
            Button158.BackColor = Color.Gold
            Button157.BackColor = Color.Transparent
            Button156.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the second choice of the cli158 group. cli158 ends at 2 and Button157 is highlighted,
    ''' from any starting value in 1..3.
    ''' </summary>
    Private Sub Button157_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button157.Click
        If cli158 = 1 Then
            cli158 = 2
            Button158.BackColor = Color.Transparent
            Button157.BackColor = Color.Gold
            Button156.BackColor = Color.Transparent
        ElseIf cli158 = 2 Then
            cli158 = 2
            Button158.BackColor = Color.Transparent
            Button157.BackColor = Color.Gold
            Button156.BackColor = Color.Transparent
        ElseIf cli158 = 3 Then
            cli158 = 2
            Button158.BackColor = Color.Transparent
            Button157.BackColor = Color.Gold
            Button156.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the third choice of the cli158 group. cli158 ends at 3 and Button156 is highlighted;
    ''' values outside 1..3 leave the group untouched.
    ''' </summary>
    Private Sub Button156_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button156.Click
        If cli158 = 1 Then
            cli158 = 3
            Button158.BackColor = Color.Transparent
            Button157.BackColor = Color.Transparent
            Button156.BackColor = Color.Gold
        ElseIf cli158 = 2 Then
            cli158 = 3
            Button158.BackColor = Color.Transparent
            Button157.BackColor = Color.Transparent
            Button156.BackColor = Color.Gold
        ElseIf cli158 = 3 Then
            cli158 = 3
            Button158.BackColor = Color.Transparent
            Button157.BackColor = Color.Transparent
            Button156.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Picks the first choice of the cli403 group, made up of Button403, Button402 and Button401.
    ''' cli403 becomes 1 and only Button403 is gold.
    ''' </summary>
    Private Sub Button403_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button403.Click
        If cli403 = 1 Then
            cli403 = 1
            Button403.BackColor = Color.Gold
            Button402.BackColor = Color.Transparent
            Button401.BackColor = Color.Transparent
        ElseIf cli403 = 2 Then
            cli403 = 1
            Button403.BackColor = Color.Gold
            Button402.BackColor = Color.Transparent
            Button401.BackColor = Color.Transparent
        ElseIf cli403 = 3 Then
            cli403 = 1
            Button403.BackColor = Color.Gold
            Button402.BackColor = Color.Transparent
            Button401.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the second choice of the cli403 group. For example, with cli403 = 1 (Button403 gold),
    ''' the click stores 2, clears Button403 and paints Button402.
    ''' </summary>
    Private Sub Button402_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button402.Click
        If cli403 = 1 Then
            cli403 = 2
            Button403.BackColor = Color.Transparent
            Button402.BackColor = Color.Gold
            Button401.BackColor = Color.Transparent
        ElseIf cli403 = 2 Then
            cli403 = 2
            Button403.BackColor = Color.Transparent
            Button402.BackColor = Color.Gold
            Button401.BackColor = Color.Transparent
        ElseIf cli403 = 3 Then
            cli403 = 2
            Button403.BackColor = Color.Transparent
            Button402.BackColor = Color.Gold
            Button401.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the third choice of the cli403 group. cli403 becomes 3 and Button401 is the single
    ''' gold button.
    ''' </summary>
    Private Sub Button401_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button401.Click
        ' The value of cli403 before the click only decides whether anything happens at all, which
        ' requires 1, 2 or 3, not what the result is.
        If cli403 = 1 Then
            cli403 = 3
            Button403.BackColor = Color.Transparent
            Button402.BackColor = Color.Transparent
            Button401.BackColor = Color.Gold
        ElseIf cli403 = 2 Then
            cli403 = 3
            Button403.BackColor = Color.Transparent
            Button402.BackColor = Color.Transparent
            Button401.BackColor = Color.Gold
        ElseIf cli403 = 3 Then
            cli403 = 3
            Button403.BackColor = Color.Transparent
            Button402.BackColor = Color.Transparent
            Button401.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Picks the first choice of the cli165 group, made up of Button165, Button164 and Button163.
    ''' The field ends at 1 with Button165 gold.
    ''' </summary>
    Private Sub Button165_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button165.Click
        If cli165 = 1 Then
            cli165 = 1
            Button165.BackColor = Color.Gold
            Button164.BackColor = Color.Transparent
            Button163.BackColor = Color.Transparent
        ElseIf cli165 = 2 Then
            cli165 = 1
            Button165.BackColor = Color.Gold
            Button164.BackColor = Color.Transparent
            Button163.BackColor = Color.Transparent
        ElseIf cli165 = 3 Then
            cli165 = 1
            Button165.BackColor = Color.Gold
            Button164.BackColor = Color.Transparent
            Button163.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the second choice of the cli165 group. cli165 is set to 2 and only Button164 keeps a
    ''' gold background.
    ''' </summary>
    Private Sub Button164_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button164.Click
        If cli165 = 1 Then
            cli165 = 2
            Button165.BackColor = Color.Transparent
            Button164.BackColor = Color.Gold
            Button163.BackColor = Color.Transparent
        ElseIf cli165 = 2 Then
            cli165 = 2
            Button165.BackColor = Color.Transparent
            Button164.BackColor = Color.Gold
            Button163.BackColor = Color.Transparent
        ElseIf cli165 = 3 Then
            cli165 = 2
            Button165.BackColor = Color.Transparent
            Button164.BackColor = Color.Gold
            Button163.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the third choice of the cli165 group. For example, with cli165 = 2, Button164 is
    ''' cleared, Button163 turns gold and cli165 becomes 3.
    ''' </summary>
    Private Sub Button163_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button163.Click
        If cli165 = 1 Then
            cli165 = 3
            Button165.BackColor = Color.Transparent
            Button164.BackColor = Color.Transparent
            Button163.BackColor = Color.Gold
        ElseIf cli165 = 2 Then
            cli165 = 3
            Button165.BackColor = Color.Transparent
            Button164.BackColor = Color.Transparent
            Button163.BackColor = Color.Gold
        ElseIf cli165 = 3 Then
            cli165 = 3
            Button165.BackColor = Color.Transparent
            Button164.BackColor = Color.Transparent
            Button163.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Picks the first choice of the cli172 group, made up of Button172, Button171 and Button170.
    ''' cli172 becomes 1 and Button172 alone is gold.
    ''' </summary>
    Private Sub Button172_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button172.Click
        If cli172 = 1 Then
            cli172 = 1
            Button172.BackColor = Color.Gold
            Button171.BackColor = Color.Transparent
            Button170.BackColor = Color.Transparent
        ElseIf cli172 = 2 Then
            cli172 = 1
            Button172.BackColor = Color.Gold
            Button171.BackColor = Color.Transparent
            Button170.BackColor = Color.Transparent
        ElseIf cli172 = 3 Then
            cli172 = 1
            Button172.BackColor = Color.Gold
            Button171.BackColor = Color.Transparent
            Button170.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the second choice of the cli172 group. cli172 becomes 2 and Button171 alone is gold,
    ''' from any starting value in 1..3.
    ''' </summary>
    Private Sub Button171_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button171.Click
        If cli172 = 1 Then
            cli172 = 2
            Button172.BackColor = Color.Transparent
            Button171.BackColor = Color.Gold
            Button170.BackColor = Color.Transparent
        ElseIf cli172 = 2 Then
            cli172 = 2
            Button172.BackColor = Color.Transparent
            Button171.BackColor = Color.Gold
            Button170.BackColor = Color.Transparent
        ElseIf cli172 = 3 Then
            cli172 = 2
            Button172.BackColor = Color.Transparent
            Button171.BackColor = Color.Gold
            Button170.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the third choice of the cli172 group. cli172 becomes 3 and Button170 alone is gold; if
    ''' cli172 is out of range, nothing changes.
    ''' </summary>
    Private Sub Button170_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button170.Click
        If cli172 = 1 Then
            cli172 = 3
            Button172.BackColor = Color.Transparent
            Button171.BackColor = Color.Transparent
            Button170.BackColor = Color.Gold
        ElseIf cli172 = 2 Then
            cli172 = 3
            Button172.BackColor = Color.Transparent
            Button171.BackColor = Color.Transparent
            Button170.BackColor = Color.Gold
        ElseIf cli172 = 3 Then
            cli172 = 3
            Button172.BackColor = Color.Transparent
            Button171.BackColor = Color.Transparent
            Button170.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Picks the first choice of the cli179 group, made up of Button179, Button178 and Button177.
    ''' cli179 ends at 1 and Button179 is highlighted.
    ''' </summary>
    Private Sub Button179_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button179.Click
        If cli179 = 1 Then
            cli179 = 1
            Button179.BackColor = Color.Gold
            Button178.BackColor = Color.Transparent
            Button177.BackColor = Color.Transparent
        ElseIf cli179 = 2 Then
            cli179 = 1
            Button179.BackColor = Color.Gold
            Button178.BackColor = Color.Transparent
            Button177.BackColor = Color.Transparent
        ElseIf cli179 = 3 Then
            cli179 = 1
            Button179.BackColor = Color.Gold
            Button178.BackColor = Color.Transparent
            Button177.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the second choice of the cli179 group. For example, with cli179 = 3, the click stores
    ''' 2, paints Button178 gold and returns Button177 to transparent.
    ''' </summary>
    Private Sub Button178_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button178.Click
        If cli179 = 1 Then
            cli179 = 2
            Button179.BackColor = Color.Transparent
            Button178.BackColor = Color.Gold
            Button177.BackColor = Color.Transparent
        ElseIf cli179 = 2 Then
            cli179 = 2
            Button179.BackColor = Color.Transparent
            Button178.BackColor = Color.Gold
            Button177.BackColor = Color.Transparent
        ElseIf cli179 = 3 Then
            cli179 = 2
            Button179.BackColor = Color.Transparent
            Button178.BackColor = Color.Gold
            Button177.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the third choice of the cli179 group. cli179 ends at 3 with Button177 as the only gold
    ''' button.
    ''' </summary>
    Private Sub Button177_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button177.Click
        If cli179 = 1 Then
            cli179 = 3
            Button179.BackColor = Color.Transparent
            Button178.BackColor = Color.Transparent
            Button177.BackColor = Color.Gold
        ElseIf cli179 = 2 Then
            cli179 = 3
            Button179.BackColor = Color.Transparent
            Button178.BackColor = Color.Transparent
            Button177.BackColor = Color.Gold
        ElseIf cli179 = 3 Then
            cli179 = 3
            Button179.BackColor = Color.Transparent
            Button178.BackColor = Color.Transparent
            Button177.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Picks the first choice of the cli186 group, made up of Button186, Button185 and Button184.
    ''' cli186 is set to 1 and Button186 becomes the gold button.
    ''' </summary>
    Private Sub Button186_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button186.Click
        If cli186 = 1 Then
            cli186 = 1
            Button186.BackColor = Color.Gold
            Button185.BackColor = Color.Transparent
            Button184.BackColor = Color.Transparent
        ElseIf cli186 = 2 Then
            cli186 = 1
            Button186.BackColor = Color.Gold
            Button185.BackColor = Color.Transparent
            Button184.BackColor = Color.Transparent
        ElseIf cli186 = 3 Then
            cli186 = 1
            Button186.BackColor = Color.Gold
            Button185.BackColor = Color.Transparent
            Button184.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the second choice of the cli186 group. cli186 is set to 2, and Button185 is painted
    ''' after Button186 is cleared, so one gold button remains.
    ''' </summary>
    Private Sub Button185_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button185.Click
        If cli186 = 1 Then
            cli186 = 2
            Button186.BackColor = Color.Transparent
            Button185.BackColor = Color.Gold
            Button184.BackColor = Color.Transparent
        ElseIf cli186 = 2 Then
            cli186 = 2
            Button186.BackColor = Color.Transparent
            Button185.BackColor = Color.Gold
            Button184.BackColor = Color.Transparent
        ElseIf cli186 = 3 Then
            cli186 = 2
            Button186.BackColor = Color.Transparent
            Button185.BackColor = Color.Gold
            Button184.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the third choice of the cli186 group. cli186 ends at 3 and only Button184 is gold,
    ''' whichever valid choice came before.
    ''' </summary>
    Private Sub Button184_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button184.Click
        If cli186 = 1 Then
            cli186 = 3
            Button186.BackColor = Color.Transparent
            Button185.BackColor = Color.Transparent
            Button184.BackColor = Color.Gold
        ElseIf cli186 = 2 Then
            cli186 = 3
            Button186.BackColor = Color.Transparent
            Button185.BackColor = Color.Transparent
            Button184.BackColor = Color.Gold
        ElseIf cli186 = 3 Then
            cli186 = 3
            Button186.BackColor = Color.Transparent
            Button185.BackColor = Color.Transparent
            Button184.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Picks the first choice of the cli193 group, made up of Button193, Button192 and Button191.
    ''' cli193 becomes 1 with Button193 gold.
    ''' </summary>
    Private Sub Button193_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button193.Click
        If cli193 = 1 Then
            cli193 = 1
            Button193.BackColor = Color.Gold
            Button192.BackColor = Color.Transparent
            Button191.BackColor = Color.Transparent
        ElseIf cli193 = 2 Then
            cli193 = 1
            Button193.BackColor = Color.Gold
            Button192.BackColor = Color.Transparent
            Button191.BackColor = Color.Transparent
        ElseIf cli193 = 3 Then
            cli193 = 1
            Button193.BackColor = Color.Gold
            Button192.BackColor = Color.Transparent
            Button191.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the second choice of the cli193 group. For example, with cli193 = 1, Button193 is
    ''' cleared, Button192 turns gold and cli193 becomes 2.
    ''' </summary>
    Private Sub Button192_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button192.Click
        If cli193 = 1 Then
            cli193 = 2
            Button193.BackColor = Color.Transparent
            Button192.BackColor = Color.Gold
            Button191.BackColor = Color.Transparent
        ElseIf cli193 = 2 Then
            cli193 = 2
            Button193.BackColor = Color.Transparent
            Button192.BackColor = Color.Gold
            Button191.BackColor = Color.Transparent
        ElseIf cli193 = 3 Then
            cli193 = 2
            Button193.BackColor = Color.Transparent
            Button192.BackColor = Color.Gold
            Button191.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the third choice of the cli193 group. cli193 becomes 3 and Button191 is the only
    ''' highlighted button.
    ''' </summary>
    Private Sub Button191_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button191.Click
        If cli193 = 1 Then
            cli193 = 3
            Button193.BackColor = Color.Transparent
            Button192.BackColor = Color.Transparent
            Button191.BackColor = Color.Gold
        ElseIf cli193 = 2 Then
            cli193 = 3
            Button193.BackColor = Color.Transparent
            Button192.BackColor = Color.Transparent
            Button191.BackColor = Color.Gold
        ElseIf cli193 = 3 Then
            cli193 = 3
            Button193.BackColor = Color.Transparent
            Button192.BackColor = Color.Transparent
            Button191.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Picks the first choice of the cli200 group, made up of Button200, Button199 and Button198.
    ''' cli200 becomes 1 and only Button200 is gold.
    ''' </summary>
    Private Sub Button200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button200.Click
        If cli200 = 1 Then
            cli200 = 1
            Button200.BackColor = Color.Gold
            Button199.BackColor = Color.Transparent
            Button198.BackColor = Color.Transparent
        ElseIf cli200 = 2 Then
            cli200 = 1
            Button200.BackColor = Color.Gold
            Button199.BackColor = Color.Transparent
            Button198.BackColor = Color.Transparent
        ElseIf cli200 = 3 Then
            cli200 = 1
            Button200.BackColor = Color.Gold
            Button199.BackColor = Color.Transparent
            Button198.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' When focus leaves TextBox319, a value below 40 is raised to 40, then the text is copied into
    ''' TextBox320 so both boxes match. Val reads only the leading number: "25" becomes "40", and
    ''' "abc" or an empty box reads as 0 and also becomes "40". "55 mm" reads as 55 and stays as
    ''' typed.
    ''' </summary>
    Private Sub TextBox319_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox319.Leave
        ' The integer 40 is turned into the text "40" by VB's implicit conversion. Val always
        ' takes "." as the decimal point and stops at a comma, so "1,000" reads as 1 and is
        ' replaced by 40, while "45,5" reads as 45 and is kept.
        If Val(TextBox319.Text.Trim) < 40 Then TextBox319.Text = 40
        ' TextBox319 keeps any surrounding spaces it was given, but the copy placed in TextBox320
        ' is trimmed. Setting Text does not raise Leave, so this copy does not set off the other
        ' handler.
        TextBox320.Text = TextBox319.Text.Trim
    End Sub
    ''' <summary>
    ''' Mirror of the TextBox319 handler with the roles swapped, so whichever box was edited last
    ''' decides the shared value. For example, " 39.5 " reads as 39.5, the box becomes "40", and
    ''' TextBox319 receives "40".
    ''' </summary>
    Private Sub TextBox320_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox320.Leave
        If Val(TextBox320.Text.Trim) < 40 Then TextBox320.Text = 40
        ' Copying back here and in the other handler is what keeps the two boxes equal. Removing
        ' either copy would let them drift apart after an edit.
        TextBox319.Text = TextBox320.Text.Trim
    End Sub
    ''' <summary>
    ''' Picks the second choice of the cli200 group. cli200 becomes 2, Button199 turns gold, and
    ''' Button200 and Button198 are cleared.
    ''' </summary>
    Private Sub Button199_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button199.Click
        If cli200 = 1 Then
            cli200 = 2
            Button200.BackColor = Color.Transparent
            Button199.BackColor = Color.Gold
            Button198.BackColor = Color.Transparent
        ElseIf cli200 = 2 Then
            cli200 = 2
            Button200.BackColor = Color.Transparent
            Button199.BackColor = Color.Gold
            Button198.BackColor = Color.Transparent
        ElseIf cli200 = 3 Then
            cli200 = 2
            Button200.BackColor = Color.Transparent
            Button199.BackColor = Color.Gold
            Button198.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Picks the third choice of the cli200 group. For example, with cli200 = 2, the click stores
    ''' 3, clears Button199 and paints Button198 gold.
    ''' </summary>
    Private Sub Button198_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button198.Click
        If cli200 = 1 Then
            cli200 = 3
            Button200.BackColor = Color.Transparent
            Button199.BackColor = Color.Transparent
            Button198.BackColor = Color.Gold
        ElseIf cli200 = 2 Then
            cli200 = 3
            Button200.BackColor = Color.Transparent
            Button199.BackColor = Color.Transparent
            Button198.BackColor = Color.Gold
        ElseIf cli200 = 3 Then
            cli200 = 3
            Button200.BackColor = Color.Transparent
            Button199.BackColor = Color.Transparent
            Button198.BackColor = Color.Gold
        End If
    End Sub
    ''' <summary>
    ''' Picks the first choice of the cli207 group, made up of Button207, Button206 and Button205.
    ''' cli207 becomes 1 and Button207 alone is gold.
    ''' </summary>
    Private Sub Button207_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button207.Click
        If cli207 = 1 Then
            cli207 = 1
            Button207.BackColor = Color.Gold
            Button206.BackColor = Color.Transparent
            Button205.BackColor = Color.Transparent
        ElseIf cli207 = 2 Then
            cli207 = 1
            Button207.BackColor = Color.Gold
            Button206.BackColor = Color.Transparent
            Button205.BackColor = Color.Transparent
        ElseIf cli207 = 3 Then
            cli207 = 1
            Button207.BackColor = Color.Gold
            Button206.BackColor = Color.Transparent
            Button205.BackColor = Color.Transparent
        End If

    End Sub
    ''' <summary>
    ''' Picks the second choice of the cli207 group. cli207 becomes 2 and Button206 alone is gold,
    ''' from any starting value in 1..3.
    ''' </summary>
    Private Sub Button206_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button206.Click
        If cli207 = 1 Then
            cli207 = 2
            Button207.BackColor = Color.Transparent
            Button206.BackColor = Color.Gold
            Button205.BackColor = Color.Transparent
        ElseIf cli207 = 2 Then
            cli207 = 2
            Button207.BackColor = Color.Transparent
            Button206.BackColor = Color.Gold
            Button205.BackColor = Color.Transparent
        ElseIf cli207 = 3 Then
            cli207 = 2
            Button207.BackColor = Color.Transparent
            Button206.BackColor = Color.Gold
            Button205.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Picks the third choice of the cli207 group. cli207 becomes 3 and Button205 is highlighted; a
    ''' cli207 outside 1..3 leaves the field and all three colours unchanged.
    ''' </summary>
    Private Sub Button205_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button205.Click
        If cli207 = 1 Then
            cli207 = 3
            Button207.BackColor = Color.Transparent
            Button206.BackColor = Color.Transparent
            Button205.BackColor = Color.Gold
        ElseIf cli207 = 2 Then
            cli207 = 3
            Button207.BackColor = Color.Transparent
            Button206.BackColor = Color.Transparent
            Button205.BackColor = Color.Gold
        ElseIf cli207 = 3 Then
            cli207 = 3
            Button207.BackColor = Color.Transparent
            Button206.BackColor = Color.Transparent
            Button205.BackColor = Color.Gold
        End If
    End Sub
End Class
