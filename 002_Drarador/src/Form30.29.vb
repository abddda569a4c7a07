' Handles clicks on several sets of three buttons on Form30, where each set acts as a
' single-choice selector. Each set has one integer field that records the picked option as 1, 2 or
' 3, and the picked button is painted gold while its two partners turn transparent. Within a set,
' the button whose number matches the field's name maps to 1, the next higher number maps to 2 and
' the next lower number maps to 3. For example, Button464 stores 2 in cli463 and Button462 stores
' 3. A handler reads the field only to check that it already holds 1, 2 or 3, and any of those
' three values gives the same outcome. The fields live on the form rather than inside a handler,
' so the choice persists between clicks, but a field must already hold one of the three values for
' a click on its set to register.
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects the first option of the cli463 set. When cli463 already holds 1, 2 or 3, it becomes
    ''' 1, Button463 turns gold, and Button464 and Button462 turn transparent. Any other starting
    ''' value matches no branch, so the click is ignored.
    ''' </summary>
    Private Sub Button463_Click(sender As Object, e As EventArgs) Handles Button463.Click
        ' Clicking the button that is already selected lands here. It rewrites the same value and
        ' colours, so repeated clicks leave the display unchanged.
        If cli463 = 1 Then
            cli463 = 1
            Button463.BackColor = Color.Gold
            Button464.BackColor = Color.Transparent
            Button462.BackColor = Color.Transparent
        ElseIf cli463 = 2 Then
            ' Coming from the second option, for example cli463 = 2 after Button464 was clicked,
            ' the value drops to 1 and the gold highlight moves from Button464 back to Button463.
            cli463 = 1
            Button463.BackColor = Color.Gold
            Button464.BackColor = Color.Transparent
            Button462.BackColor = Color.Transparent
        ElseIf cli463 = 3 Then
            ' Coming from the third option, where cli463 = 3 and Button462 is gold, Button462 is
            ' cleared and Button463 takes the highlight.
            cli463 = 1
            Button463.BackColor = Color.Gold
            Button464.BackColor = Color.Transparent
            Button462.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the second option of the cli463 set and stores 2. The previous value only gates the
    ''' update: from 1, 2 or 3 the result is the same, with Button464 gold and its two partners
    ''' cleared, so exactly one of the three is highlighted.
    ''' </summary>
    Private Sub Button464_Click(sender As Object, e As EventArgs) Handles Button464.Click
        If cli463 = 1 Then
            cli463 = 2
            Button463.BackColor = Color.Transparent
            Button464.BackColor = Color.Gold
            Button462.BackColor = Color.Transparent
        ElseIf cli463 = 2 Then
            cli463 = 2
            Button463.BackColor = Color.Transparent
            Button464.BackColor = Color.Gold
            Button462.BackColor = Color.Transparent
        ElseIf cli463 = 3 Then
            cli463 = 2
            Button463.BackColor = Color.Transparent
            Button464.BackColor = Color.Gold
            Button462.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Picks the third option of the cli463 set. Button462 has the lowest number of the three but
    ''' maps to the value 3, not 1. Clicking it with cli463 = 1 leaves cli463 = 3, with only
    ''' Button462 gold.
    ''' </summary>
    Private Sub Button462_Click(sender As Object, e As EventArgs) Handles Button462.Click
        If cli463 = 1 Then
            cli463 = 3
            Button463.BackColor = Color.Transparent
            Button464.BackColor = Color.Transparent
            Button462.BackColor = Color.Gold
        ElseIf cli463 = 2 Then
            cli463 = 3
            Button463.BackColor = Color.Transparent
            Button464.BackColor = Color.Transparent
            Button462.BackColor = Color.Gold
        ElseIf cli463 = 3 Then
            cli463 = 3
            Button463.BackColor = Color.Transparent
            Button464.BackColor = Color.Transparent
            Button462.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Applies the same single-choice logic to cli470, with Button470 as option 1. All three
    ''' colours are written on every accepted click, so the display does not depend on which button
    ''' was gold before.
    ''' </summary>
    Private Sub Button470_Click(sender As Object, e As EventArgs) Handles Button470.Click
        If cli470 = 1 Then
            cli470 = 1
            Button470.BackColor = Color.Gold
            Button471.BackColor = Color.Transparent
            Button469.BackColor = Color.Transparent
        ElseIf cli470 = 2 Then
            cli470 = 1
            Button470.BackColor = Color.Gold
            Button471.BackColor = Color.Transparent
            Button469.BackColor = Color.Transparent
        ElseIf cli470 = 3 Then
            cli470 = 1
            Button470.BackColor = Color.Gold
            Button471.BackColor = Color.Transparent
            Button469.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Stores 2 in cli470 and highlights Button471. The value changes only when cli470 already
    ''' holds 1, 2 or 3, so once the field is in that range, these handlers keep it there.
    ''' </summary>
    Private Sub Button471_Click(sender As Object, e As EventArgs) Handles Button471.Click
        If cli470 = 1 Then
            cli470 = 2
            Button470.BackColor = Color.Transparent
            Button471.BackColor = Color.Gold
            Button469.BackColor = Color.Transparent
        ElseIf cli470 = 2 Then
            cli470 = 2
            Button470.BackColor = Color.Transparent
            Button471.BackColor = Color.Gold
            Button469.BackColor = Color.Transparent
        ElseIf cli470 = 3 Then
            cli470 = 2
            Button470.BackColor = Color.Transparent
            Button471.BackColor = Color.Gold
            Button469.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Stores 3 in cli470 and highlights Button469, the lowest-numbered button of the set. For
    ''' example, cli470 = 2 with Button471 gold becomes cli470 = 3 with Button469 gold and Button471
    ''' transparent.
    ''' </summary>
    Private Sub Button469_Click(sender As Object, e As EventArgs) Handles Button469.Click
        If cli470 = 1 Then
            cli470 = 3
            Button470.BackColor = Color.Transparent
            Button471.BackColor = Color.Transparent
            Button469.BackColor = Color.Gold
        ElseIf cli470 = 2 Then
            cli470 = 3
            Button470.BackColor = Color.Transparent
            Button471.BackColor = Color.Transparent
            Button469.BackColor = Color.Gold
        ElseIf cli470 = 3 Then
            cli470 = 3
            Button470.BackColor = Color.Transparent
            Button471.BackColor = Color.Transparent
            Button469.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Option 1 of the cli477 set sets cli477 to 1, paints Button477 gold, and clears Button478 and
    ''' Button476. Nothing changes if cli477 starts outside the range 1 to 3.
    ''' </summary>
    Private Sub Button477_Click(sender As Object, e As EventArgs) Handles Button477.Click
        If cli477 = 1 Then
            cli477 = 1
            Button477.BackColor = Color.Gold
            Button478.BackColor = Color.Transparent
            Button476.BackColor = Color.Transparent
        ElseIf cli477 = 2 Then
            cli477 = 1
            Button477.BackColor = Color.Gold
            Button478.BackColor = Color.Transparent
            Button476.BackColor = Color.Transparent
        ElseIf cli477 = 3 Then
            cli477 = 1
            Button477.BackColor = Color.Gold
            Button478.BackColor = Color.Transparent
            Button476.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 2 of the cli477 set. Every branch writes the same three colours, so the order of the
    ''' assignments inside a branch does not matter, and only one button is gold when the handler
    ''' returns.
    ''' </summary>
    Private Sub Button478_Click(sender As Object, e As EventArgs) Handles Button478.Click
        If cli477 = 1 Then
            cli477 = 2
            Button477.BackColor = Color.Transparent
            Button478.BackColor = Color.Gold
            Button476.BackColor = Color.Transparent
        ElseIf cli477 = 2 Then
            cli477 = 2
            Button477.BackColor = Color.Transparent
            Button478.BackColor = Color.Gold
            Button476.BackColor = Color.Transparent
        ElseIf cli477 = 3 Then
            cli477 = 2
            Button477.BackColor = Color.Transparent
            Button478.BackColor = Color.Gold
            Button476.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 3 of the cli477 set, driven by Button476. Clicking Button476 and then Button477 gives
    ''' cli477 the values 3 and then 1, and the gold highlight follows each click.
    ''' </summary>
    Private Sub Button476_Click(sender As Object, e As EventArgs) Handles Button476.Click
        If cli477 = 1 Then
            cli477 = 3
            Button477.BackColor = Color.Transparent
            Button478.BackColor = Color.Transparent
            Button476.BackColor = Color.Gold
        ElseIf cli477 = 2 Then
            cli477 = 3
            Button477.BackColor = Color.Transparent
            Button478.BackColor = Color.Transparent
            Button476.BackColor = Color.Gold
        ElseIf cli477 = 3 Then
            cli477 = 3
            Button477.BackColor = Color.Transparent
            Button478.BackColor = Color.Transparent
            Button476.BackColor = Color.Gold
        End If
    End Sub


    ''' <summary>
    ''' Option 1 of the cli484 set. The set's buttons are tied together only through cli484, and
    ''' none of these handlers touches another set's field, so choices in different sets are
    ''' independent.
    ''' </summary>
    Private Sub Button484_Click(sender As Object, e As EventArgs) Handles Button484.Click
        If cli484 = 1 Then
            cli484 = 1
            Button484.BackColor = Color.Gold
            Button485.BackColor = Color.Transparent
            Button483.BackColor = Color.Transparent
        ElseIf cli484 = 2 Then
            cli484 = 1
            Button484.BackColor = Color.Gold
            Button485.BackColor = Color.Transparent
            Button483.BackColor = Color.Transparent
        ElseIf cli484 = 3 Then
            cli484 = 1
            Button484.BackColor = Color.Gold
            Button485.BackColor = Color.Transparent
            Button483.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 2 of the cli484 set. From any valid prior value, cli484 becomes 2 and Button485 is
    ''' the only gold button.
    ''' </summary>
    Private Sub Button485_Click(sender As Object, e As EventArgs) Handles Button485.Click
        If cli484 = 1 Then
            cli484 = 2
            Button484.BackColor = Color.Transparent
            Button485.BackColor = Color.Gold
            Button483.BackColor = Color.Transparent
        ElseIf cli484 = 2 Then
            cli484 = 2
            Button484.BackColor = Color.Transparent
            Button485.BackColor = Color.Gold
            Button483.BackColor = Color.Transparent
        ElseIf cli484 = 3 Then
            cli484 = 2
            Button484.BackColor = Color.Transparent
            Button485.BackColor = Color.Gold
            Button483.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 3 of the cli484 set, selected by Button483. The branch for cli484 = 3 rewrites the
    ''' current state, so a second click on Button483 changes nothing visible.
    ''' </summary>
    Private Sub Button483_Click(sender As Object, e As EventArgs) Handles Button483.Click
        If cli484 = 1 Then
            cli484 = 3
            Button484.BackColor = Color.Transparent
            Button485.BackColor = Color.Transparent
            Button483.BackColor = Color.Gold
        ElseIf cli484 = 2 Then
            cli484 = 3
            Button484.BackColor = Color.Transparent
            Button485.BackColor = Color.Transparent
            Button483.BackColor = Color.Gold
        ElseIf cli484 = 3 Then
            cli484 = 3
            Button484.BackColor = Color.Transparent
            Button485.BackColor = Color.Transparent
            Button483.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Option 1 of the cli512 set. If cli512 already holds 1, 2 or 3, it becomes 1, Button512 is
    ''' highlighted, and Button513 and Button511 are cleared.
    ''' </summary>
    Private Sub Button512_Click(sender As Object, e As EventArgs) Handles Button512.Click
        If cli512 = 1 Then
            cli512 = 1
            Button512.BackColor = Color.Gold
            Button513.BackColor = Color.Transparent
            Button511.BackColor = Color.Transparent
        ElseIf cli512 = 2 Then
            cli512 = 1
            Button512.BackColor = Color.Gold
            Button513.BackColor = Color.Transparent
            Button511.BackColor = Color.Transparent
        ElseIf cli512 = 3 Then
            cli512 = 1
            Button512.BackColor = Color.Gold
            Button513.BackColor = Color.Transparent
            Button511.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 2 of the cli512 set. For example, with cli512 = 1 and Button512 gold, a click here
    ''' gives cli512 = 2, Button513 gold, and both other buttons transparent.
    ''' </summary>
    Private Sub Button513_Click(sender As Object, e As EventArgs) Handles Button513.Click
        If cli512 = 1 Then
            cli512 = 2
            Button512.BackColor = Color.Transparent
            Button513.BackColor = Color.Gold
            Button511.BackColor = Color.Transparent
        ElseIf cli512 = 2 Then
            cli512 = 2
            Button512.BackColor = Color.Transparent
            Button513.BackColor = Color.Gold
            Button511.BackColor = Color.Transparent
        ElseIf cli512 = 3 Then
            cli512 = 2
            Button512.BackColor = Color.Transparent
            Button513.BackColor = Color.Gold
            Button511.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 3 of the cli512 set, mapped to Button511. The value and the colours change together
    ''' inside each branch, so after an accepted click the stored choice and the highlight always
    ''' agree.
    ''' </summary>
    Private Sub Button511_Click(sender As Object, e As EventArgs) Handles Button511.Click
        If cli512 = 1 Then
            cli512 = 3
            Button512.BackColor = Color.Transparent
            Button513.BackColor = Color.Transparent
            Button511.BackColor = Color.Gold
        ElseIf cli512 = 2 Then
            cli512 = 3
            Button512.BackColor = Color.Transparent
            Button513.BackColor = Color.Transparent
            Button511.BackColor = Color.Gold
        ElseIf cli512 = 3 Then
            cli512 = 3
            Button512.BackColor = Color.Transparent
            Button513.BackColor = Color.Transparent
            Button511.BackColor = Color.Gold
        End If
    End Sub


    ''' <summary>
    ''' Option 1 of the cli505 set. It follows the same mapping as the other sets, where the button
    ''' named after the field stands for 1.
    ''' </summary>
    Private Sub Button505_Click(sender As Object, e As EventArgs) Handles Button505.Click
        If cli505 = 1 Then
            cli505 = 1
            Button505.BackColor = Color.Gold
            Button506.BackColor = Color.Transparent
            Button504.BackColor = Color.Transparent
        ElseIf cli505 = 2 Then
            cli505 = 1
            Button505.BackColor = Color.Gold
            Button506.BackColor = Color.Transparent
            Button504.BackColor = Color.Transparent
        ElseIf cli505 = 3 Then
            cli505 = 1
            Button505.BackColor = Color.Gold
            Button506.BackColor = Color.Transparent
            Button504.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 2 of the cli505 set stores 2 and moves the gold highlight to Button506. If cli505 is
    ''' out of range, both the value and the colours are left untouched.
    ''' </summary>
    Private Sub Button506_Click(sender As Object, e As EventArgs) Handles Button506.Click
        If cli505 = 1 Then
            cli505 = 2
            Button505.BackColor = Color.Transparent
            Button506.BackColor = Color.Gold
            Button504.BackColor = Color.Transparent
        ElseIf cli505 = 2 Then
            cli505 = 2
            Button505.BackColor = Color.Transparent
            Button506.BackColor = Color.Gold
            Button504.BackColor = Color.Transparent
        ElseIf cli505 = 3 Then
            cli505 = 2
            Button505.BackColor = Color.Transparent
            Button506.BackColor = Color.Gold
            Button504.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 3 of the cli505 set, chosen by Button504. From cli505 = 1, the click stores 3 and
    ''' clears Button505.
    ''' </summary>
    Private Sub Button504_Click(sender As Object, e As EventArgs) Handles Button504.Click
        If cli505 = 1 Then
            cli505 = 3
            Button505.BackColor = Color.Transparent
            Button506.BackColor = Color.Transparent
            Button504.BackColor = Color.Gold
        ElseIf cli505 = 2 Then
            cli505 = 3
            Button505.BackColor = Color.Transparent
            Button506.BackColor = Color.Transparent
            Button504.BackColor = Color.Gold
        ElseIf cli505 = 3 Then
            cli505 = 3
            Button505.BackColor = Color.Transparent
            Button506.BackColor = Color.Transparent
            Button504.BackColor = Color.Gold
        End If
    End Sub


    ''' <summary>
    ''' Option 1 of the cli498 set sets cli498 to 1 and turns Button498 gold, while Button499 and
    ''' Button497 go back to transparent.
    ''' </summary>
    Private Sub Button498_Click(sender As Object, e As EventArgs) Handles Button498.Click
        If cli498 = 1 Then
            cli498 = 1
            Button498.BackColor = Color.Gold
            Button499.BackColor = Color.Transparent
            Button497.BackColor = Color.Transparent
        ElseIf cli498 = 2 Then
            cli498 = 1
            Button498.BackColor = Color.Gold
            Button499.BackColor = Color.Transparent
            Button497.BackColor = Color.Transparent
        ElseIf cli498 = 3 Then
            cli498 = 1
            Button498.BackColor = Color.Gold
            Button499.BackColor = Color.Transparent
            Button497.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 2 of the cli498 set. Whatever valid value cli498 held before, it ends at 2 with only
    ''' Button499 highlighted.
    ''' </summary>
    Private Sub Button499_Click(sender As Object, e As EventArgs) Handles Button499.Click
        If cli498 = 1 Then
            cli498 = 2
            Button498.BackColor = Color.Transparent
            Button499.BackColor = Color.Gold
            Button497.BackColor = Color.Transparent
        ElseIf cli498 = 2 Then
            cli498 = 2
            Button498.BackColor = Color.Transparent
            Button499.BackColor = Color.Gold
            Button497.BackColor = Color.Transparent
        ElseIf cli498 = 3 Then
            cli498 = 2
            Button498.BackColor = Color.Transparent
            Button499.BackColor = Color.Gold
            Button497.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 3 of the cli498 set, chosen by Button497. For example, clicking Button499 and then
    ''' Button497 leaves cli498 at 3, and the second click clears Button499.
    ''' </summary>
    Private Sub Button497_Click(sender As Object, e As EventArgs) Handles Button497.Click
        If cli498 = 1 Then
            cli498 = 3
            Button498.BackColor = Color.Transparent
            Button499.BackColor = Color.Transparent
            Button497.BackColor = Color.Gold
        ElseIf cli498 = 2 Then
            cli498 = 3
            Button498.BackColor = Color.Transparent
            Button499.BackColor = Color.Transparent
            Button497.BackColor = Color.Gold
        ElseIf cli498 = 3 Then
            cli498 = 3
            Button498.BackColor = Color.Transparent
            Button499.BackColor = Color.Transparent
            Button497.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Option 1 of the cli491 set. Each accepted click sets all three BackColor values explicitly
    ''' instead of clearing only the previously selected button, so the handler needs no record of
    ''' which button was gold.
    ''' </summary>
    Private Sub Button491_Click(sender As Object, e As EventArgs) Handles Button491.Click
        If cli491 = 1 Then
            cli491 = 1
            Button491.BackColor = Color.Gold
            Button492.BackColor = Color.Transparent
            Button490.BackColor = Color.Transparent
        ElseIf cli491 = 2 Then
            cli491 = 1
            Button491.BackColor = Color.Gold
            Button492.BackColor = Color.Transparent
            Button490.BackColor = Color.Transparent
        ElseIf cli491 = 3 Then
            cli491 = 1
            Button491.BackColor = Color.Gold
            Button492.BackColor = Color.Transparent
            Button490.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 2 of the cli491 set. If cli491 is already 1, 2 or 3, it becomes 2, Button492 turns
    ''' gold and its partners are cleared.
    ''' </summary>
    Private Sub Button492_Click(sender As Object, e As EventArgs) Handles Button492.Click
        If cli491 = 1 Then
            cli491 = 2
            Button491.BackColor = Color.Transparent
            Button492.BackColor = Color.Gold
            Button490.BackColor = Color.Transparent
        ElseIf cli491 = 2 Then
            cli491 = 2
            Button491.BackColor = Color.Transparent
            Button492.BackColor = Color.Gold
            Button490.BackColor = Color.Transparent
        ElseIf cli491 = 3 Then
            cli491 = 2
            Button491.BackColor = Color.Transparent
            Button492.BackColor = Color.Gold
            Button490.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 3 of the cli491 set, selected by Button490, the lowest-numbered of its three buttons,
    ''' which stores 3 rather than 1.
    ''' </summary>
    Private Sub Button490_Click(sender As Object, e As EventArgs) Handles Button490.Click
        If cli491 = 1 Then
            cli491 = 3
            Button491.BackColor = Color.Transparent
            Button492.BackColor = Color.Transparent
            Button490.BackColor = Color.Gold
        ElseIf cli491 = 2 Then
            cli491 = 3
            Button491.BackColor = Color.Transparent
            Button492.BackColor = Color.Transparent
            Button490.BackColor = Color.Gold
        ElseIf cli491 = 3 Then
            cli491 = 3
            Button491.BackColor = Color.Transparent
            Button492.BackColor = Color.Transparent
            Button490.BackColor = Color.Gold
        End If
    End Sub


    ''' <summary>
    ''' Option 1 of the cli547 set stores 1, highlights Button547, and clears Button548 and
    ''' Button546.
    ''' </summary>
    Private Sub Button547_Click(sender As Object, e As EventArgs) Handles Button547.Click
        If cli547 = 1 Then
            cli547 = 1
            Button547.BackColor = Color.Gold
            Button548.BackColor = Color.Transparent
            Button546.BackColor = Color.Transparent
        ElseIf cli547 = 2 Then
            cli547 = 1
            Button547.BackColor = Color.Gold
            Button548.BackColor = Color.Transparent
            Button546.BackColor = Color.Transparent
        ElseIf cli547 = 3 Then
            cli547 = 1
            Button547.BackColor = Color.Gold
            Button548.BackColor = Color.Transparent
            Button546.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 2 of the cli547 set. Starting from cli547 = 3 with Button546 gold, the click leaves
    ''' cli547 = 2, Button548 gold and Button546 transparent.
    ''' </summary>
    Private Sub Button548_Click(sender As Object, e As EventArgs) Handles Button548.Click
        If cli547 = 1 Then
            cli547 = 2
            Button547.BackColor = Color.Transparent
            Button548.BackColor = Color.Gold
            Button546.BackColor = Color.Transparent
        ElseIf cli547 = 2 Then
            cli547 = 2
            Button547.BackColor = Color.Transparent
            Button548.BackColor = Color.Gold
            Button546.BackColor = Color.Transparent
        ElseIf cli547 = 3 Then
            cli547 = 2
            Button547.BackColor = Color.Transparent
            Button548.BackColor = Color.Gold
            Button546.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 3 of the cli547 set, driven by Button546. A repeated click matches the cli547 = 3
    ''' branch and applies the same state again.
    ''' </summary>
    Private Sub Button546_Click(sender As Object, e As EventArgs) Handles Button546.Click
        If cli547 = 1 Then
            cli547 = 3
            Button547.BackColor = Color.Transparent
            Button548.BackColor = Color.Transparent
            Button546.BackColor = Color.Gold
        ElseIf cli547 = 2 Then
            cli547 = 3
            Button547.BackColor = Color.Transparent
            Button548.BackColor = Color.Transparent
            Button546.BackColor = Color.Gold
        ElseIf cli547 = 3 Then
            cli547 = 3
            Button547.BackColor = Color.Transparent
            Button548.BackColor = Color.Transparent
            Button546.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Option 1 of the cli540 set sets cli540 to 1 and makes Button540 the only gold button of the
    ''' three.
    ''' </summary>
    Private Sub Button540_Click(sender As Object, e As EventArgs) Handles Button540.Click
        If cli540 = 1 Then
            cli540 = 1
            Button540.BackColor = Color.Gold
            Button541.BackColor = Color.Transparent
            Button539.BackColor = Color.Transparent
        ElseIf cli540 = 2 Then
            cli540 = 1
            Button540.BackColor = Color.Gold
            Button541.BackColor = Color.Transparent
            Button539.BackColor = Color.Transparent
        ElseIf cli540 = 3 Then
            cli540 = 1
            Button540.BackColor = Color.Gold
            Button541.BackColor = Color.Transparent
            Button539.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 2 of the cli540 set. The check on cli540 decides only whether the click is applied,
    ''' not what it sets, so the result is 2 from every valid starting value.
    ''' </summary>
    Private Sub Button541_Click(sender As Object, e As EventArgs) Handles Button541.Click
        If cli540 = 1 Then
            cli540 = 2
            Button540.BackColor = Color.Transparent
            Button541.BackColor = Color.Gold
            Button539.BackColor = Color.Transparent
        ElseIf cli540 = 2 Then
            cli540 = 2
            Button540.BackColor = Color.Transparent
            Button541.BackColor = Color.Gold
            Button539.BackColor = Color.Transparent
        ElseIf cli540 = 3 Then
            cli540 = 2
            Button540.BackColor = Color.Transparent
            Button541.BackColor = Color.Gold
            Button539.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 3 of the cli540 set, chosen by Button539. From cli540 = 2, Button541 loses the
    ''' highlight and Button539 gains it.
    ''' </summary>
    Private Sub Button539_Click(sender As Object, e As EventArgs) Handles Button539.Click
        If cli540 = 1 Then
            cli540 = 3
            Button540.BackColor = Color.Transparent
            Button541.BackColor = Color.Transparent
            Button539.BackColor = Color.Gold
        ElseIf cli540 = 2 Then
            cli540 = 3
            Button540.BackColor = Color.Transparent
            Button541.BackColor = Color.Transparent
            Button539.BackColor = Color.Gold
        ElseIf cli540 = 3 Then
            cli540 = 3
            Button540.BackColor = Color.Transparent
            Button541.BackColor = Color.Transparent
            Button539.BackColor = Color.Gold
        End If
    End Sub


    ''' <summary>
    ''' Option 1 of the cli533 set. When cli533 is already within 1 to 3, it stores 1, highlights
    ''' Button533, and clears Button534 and Button532.
    ''' </summary>
    Private Sub Button533_Click(sender As Object, e As EventArgs) Handles Button533.Click
        If cli533 = 1 Then
            cli533 = 1
            Button533.BackColor = Color.Gold
            Button534.BackColor = Color.Transparent
            Button532.BackColor = Color.Transparent
        ElseIf cli533 = 2 Then
            cli533 = 1
            Button533.BackColor = Color.Gold
            Button534.BackColor = Color.Transparent
            Button532.BackColor = Color.Transparent
        ElseIf cli533 = 3 Then
            cli533 = 1
            Button533.BackColor = Color.Gold
            Button534.BackColor = Color.Transparent
            Button532.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 2 of the cli533 set stores 2 in cli533 and highlights Button534, leaving the other
    ''' two buttons transparent.
    ''' </summary>
    Private Sub Button534_Click(sender As Object, e As EventArgs) Handles Button534.Click
        If cli533 = 1 Then
            cli533 = 2
            Button533.BackColor = Color.Transparent
            Button534.BackColor = Color.Gold
            Button532.BackColor = Color.Transparent
        ElseIf cli533 = 2 Then
            cli533 = 2
            Button533.BackColor = Color.Transparent
            Button534.BackColor = Color.Gold
            Button532.BackColor = Color.Transparent
        ElseIf cli533 = 3 Then
            cli533 = 2
            Button533.BackColor = Color.Transparent
            Button534.BackColor = Color.Gold
            Button532.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 3 of the cli533 set, chosen by Button532. For example, cli533 = 1 with Button533 gold
    ''' becomes cli533 = 3 with Button532 gold.
    ''' </summary>
    Private Sub Button532_Click(sender As Object, e As EventArgs) Handles Button532.Click
        If cli533 = 1 Then
            cli533 = 3
            Button533.BackColor = Color.Transparent
            Button534.BackColor = Color.Transparent
            Button532.BackColor = Color.Gold
        ElseIf cli533 = 2 Then
            cli533 = 3
            Button533.BackColor = Color.Transparent
            Button534.BackColor = Color.Transparent
            Button532.BackColor = Color.Gold
        ElseIf cli533 = 3 Then
            cli533 = 3
            Button533.BackColor = Color.Transparent
            Button534.BackColor = Color.Transparent
            Button532.BackColor = Color.Gold
        End If
    End Sub


    ''' <summary>
    ''' Option 1 of the cli526 set stores 1 and makes Button526 the single gold button, clearing
    ''' Button527 and Button525.
    ''' </summary>
    Private Sub Button526_Click(sender As Object, e As EventArgs) Handles Button526.Click
        If cli526 = 1 Then
            cli526 = 1
            Button526.BackColor = Color.Gold
            Button527.BackColor = Color.Transparent
            Button525.BackColor = Color.Transparent
        ElseIf cli526 = 2 Then
            cli526 = 1
            Button526.BackColor = Color.Gold
            Button527.BackColor = Color.Transparent
            Button525.BackColor = Color.Transparent
        ElseIf cli526 = 3 Then
            cli526 = 1
            Button526.BackColor = Color.Gold
            Button527.BackColor = Color.Transparent
            Button525.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 2 of the cli526 set. A value of cli526 outside 1 to 3 blocks this click entirely, so
    ''' the colours stay as they were.
    ''' </summary>
    Private Sub Button527_Click(sender As Object, e As EventArgs) Handles Button527.Click
        If cli526 = 1 Then
            cli526 = 2
            Button526.BackColor = Color.Transparent
            Button527.BackColor = Color.Gold
            Button525.BackColor = Color.Transparent
        ElseIf cli526 = 2 Then
            cli526 = 2
            Button526.BackColor = Color.Transparent
            Button527.BackColor = Color.Gold
            Button525.BackColor = Color.Transparent
        ElseIf cli526 = 3 Then
            cli526 = 2
            Button526.BackColor = Color.Transparent
            Button527.BackColor = Color.Gold
            Button525.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 3 of the cli526 set, chosen by Button525. Afterwards cli526 is 3, whichever valid
    ''' value it held before.
    ''' </summary>
    Private Sub Button525_Click(sender As Object, e As EventArgs) Handles Button525.Click
        If cli526 = 1 Then
            cli526 = 3
            Button526.BackColor = Color.Transparent
            Button527.BackColor = Color.Transparent
            Button525.BackColor = Color.Gold
        ElseIf cli526 = 2 Then
            cli526 = 3
            Button526.BackColor = Color.Transparent
            Button527.BackColor = Color.Transparent
            Button525.BackColor = Color.Gold
        ElseIf cli526 = 3 Then
            cli526 = 3
            Button526.BackColor = Color.Transparent
            Button527.BackColor = Color.Transparent
            Button525.BackColor = Color.Gold
        End If
    End Sub


    ''' <summary>
    ''' Option 1 of the cli519 set. As long as cli519 already holds 1, 2 or 3, it becomes 1,
    ''' Button519 turns gold, and Button520 and Button518 are cleared.
    ''' </summary>
    Private Sub Button519_Click(sender As Object, e As EventArgs) Handles Button519.Click
        If cli519 = 1 Then
            cli519 = 1
            Button519.BackColor = Color.Gold
            Button520.BackColor = Color.Transparent
            Button518.BackColor = Color.Transparent
        ElseIf cli519 = 2 Then
            cli519 = 1
            Button519.BackColor = Color.Gold
            Button520.BackColor = Color.Transparent
            Button518.BackColor = Color.Transparent
        ElseIf cli519 = 3 Then
            cli519 = 1
            Button519.BackColor = Color.Gold
            Button520.BackColor = Color.Transparent
            Button518.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Option 2 of the cli519 set highlights Button520 and stores 2, clearing Button519 and
    ''' Button518 from any valid starting value.
    ''' </summary>
    Private Sub Button520_Click(sender As Object, e As EventArgs) Handles Button520.Click
        If cli519 = 1 Then
            cli519 = 2
            Button519.BackColor = Color.Transparent
            Button520.BackColor = Color.Gold
            Button518.BackColor = Color.Transparent
        ElseIf cli519 = 2 Then
            cli519 = 2
            Button519.BackColor = Color.Transparent
            Button520.BackColor = Color.Gold
            Button518.BackColor = Color.Transparent
        ElseIf cli519 = 3 Then
            cli519 = 2
            Button519.BackColor = Color.Transparent
            Button520.BackColor = Color.Gold
            Button518.BackColor = Color.Transparent
        End If
    End Sub

End Class
