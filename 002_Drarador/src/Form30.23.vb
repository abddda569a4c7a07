' Makes groups of three buttons behave as single-choice selectors, each group tied to one
' form-level field that holds the chosen position, 1, 2 or 3. Clicking a button writes its
' position into the group's field and paints it gold, and the other two buttons of the group turn
' transparent. For example, cli256 serves Button256, Button255 and Button254, with the
' highest-numbered button standing for 1 and the lowest for 3. Each handler tests the field's
' current value only to choose among three branches that do the same work, so the result depends
' only on which button was pressed. The field must already hold 1, 2 or 3 for a click to have any
' effect; any other value matches no branch and the click is ignored.
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button247 is the third choice of the cli249 group, so it stores 3 and clears Button249 and
    ''' Button248. Starting from cli249 = 1, a click leaves cli249 = 3 with only Button247 gold.
    ''' </summary>
    Private Sub Button247_Click(sender As Object, e As EventArgs) Handles Button247.Click
        ' The three branches are identical, so the If only filters the range: with cli249 at 0 or
        ' 4, neither the field nor any colour changes.
        If cli249 = 1 Then
            cli249 = 3
            Button249.BackColor = Color.Transparent
            Button248.BackColor = Color.Transparent
            Button247.BackColor = Color.Gold
        ElseIf cli249 = 2 Then
            cli249 = 3
            Button249.BackColor = Color.Transparent
            Button248.BackColor = Color.Transparent
            Button247.BackColor = Color.Gold
        ElseIf cli249 = 3 Then
            ' Clicking the button that is already selected rewrites the same value and colours. If
            ' something else had recoloured a button, this puts the display back in line with the
            ' field.
            cli249 = 3
            Button249.BackColor = Color.Transparent
            Button248.BackColor = Color.Transparent
            Button247.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Button256 is choice 1 of the cli256 group. The group's three handlers differ only in the
    ''' value they store and which button turns gold.
    ''' </summary>
    Private Sub Button256_Click(sender As Object, e As EventArgs) Handles Button256.Click
        If cli256 = 1 Then
            cli256 = 1
            Button256.BackColor = Color.Gold
            Button255.BackColor = Color.Transparent
            Button254.BackColor = Color.Transparent
        ElseIf cli256 = 2 Then
            ' Coming from choice 2, Button255 was gold. Here it and Button254 turn transparent, so
            ' exactly one button of the group stays highlighted.
            cli256 = 1
            Button256.BackColor = Color.Gold
            Button255.BackColor = Color.Transparent
            Button254.BackColor = Color.Transparent
        ElseIf cli256 = 3 Then
            cli256 = 1
            Button256.BackColor = Color.Gold
            Button255.BackColor = Color.Transparent
            Button254.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button255 is choice 2 of the cli256 group. It stores 2 whatever the prior value was, as long
    ''' as that value was 1, 2 or 3.
    ''' </summary>
    Private Sub Button255_Click(sender As Object, e As EventArgs) Handles Button255.Click
        If cli256 = 1 Then
            cli256 = 2
            Button256.BackColor = Color.Transparent
            Button255.BackColor = Color.Gold
            Button254.BackColor = Color.Transparent
        ElseIf cli256 = 2 Then
            cli256 = 2
            Button256.BackColor = Color.Transparent
            Button255.BackColor = Color.Gold
            Button254.BackColor = Color.Transparent
        ElseIf cli256 = 3 Then
            ' Going from 3 to 2 moves the gold from Button254 to Button255, and Button256 is set
            ' transparent even though it was already clear.
            cli256 = 2
            Button256.BackColor = Color.Transparent
            Button255.BackColor = Color.Gold
            Button254.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button254 is choice 3 of the cli256 group. The field is the only place the selection is
    ''' kept; the colours just mirror it.
    ''' </summary>
    Private Sub Button254_Click(sender As Object, e As EventArgs) Handles Button254.Click
        ' The field is written before the colours in every branch, but nothing here reads it in
        ' between, so the order of these four statements does not change the result.
        If cli256 = 1 Then
            cli256 = 3
            Button256.BackColor = Color.Transparent
            Button255.BackColor = Color.Transparent
            Button254.BackColor = Color.Gold
        ElseIf cli256 = 2 Then
            cli256 = 3
            Button256.BackColor = Color.Transparent
            Button255.BackColor = Color.Transparent
            Button254.BackColor = Color.Gold
        ElseIf cli256 = 3 Then
            cli256 = 3
            Button256.BackColor = Color.Transparent
            Button255.BackColor = Color.Transparent
            Button254.BackColor = Color.Gold
        End If
    End Sub


    ''' <summary>
    ''' Button263 starts the cli263 group, with Button262 as choice 2 and Button261 as choice 3. The
    ''' group follows the same pattern as cli256 but shares no state with it.
    ''' </summary>
    Private Sub Button263_Click(sender As Object, e As EventArgs) Handles Button263.Click
        If cli263 = 1 Then
            cli263 = 1
            Button263.BackColor = Color.Gold
            Button262.BackColor = Color.Transparent
            Button261.BackColor = Color.Transparent
        ElseIf cli263 = 2 Then
            cli263 = 1
            Button263.BackColor = Color.Gold
            Button262.BackColor = Color.Transparent
            Button261.BackColor = Color.Transparent
        ElseIf cli263 = 3 Then
            cli263 = 1
            Button263.BackColor = Color.Gold
            Button262.BackColor = Color.Transparent
            Button261.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button262 stores 2 in cli263. From cli263 = 1 the gold moves from Button263 to Button262,
    ''' and Button261 stays transparent.
    ''' </summary>
    Private Sub Button262_Click(sender As Object, e As EventArgs) Handles Button262.Click
        If cli263 = 1 Then
            cli263 = 2
            Button263.BackColor = Color.Transparent
            Button262.BackColor = Color.Gold
            Button261.BackColor = Color.Transparent
        ElseIf cli263 = 2 Then
            cli263 = 2
            Button263.BackColor = Color.Transparent
            Button262.BackColor = Color.Gold
            Button261.BackColor = Color.Transparent
        ElseIf cli263 = 3 Then
            cli263 = 2
            Button263.BackColor = Color.Transparent
            Button262.BackColor = Color.Gold
            Button261.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button261 stores 3 in cli263. Each handler sets all three buttons' colours explicitly, so
    ''' the group never shows two gold buttons after a click.
    ''' </summary>
    Private Sub Button261_Click(sender As Object, e As EventArgs) Handles Button261.Click
        If cli263 = 1 Then
            cli263 = 3
            Button263.BackColor = Color.Transparent
            Button262.BackColor = Color.Transparent
            Button261.BackColor = Color.Gold
        ElseIf cli263 = 2 Then
            cli263 = 3
            Button263.BackColor = Color.Transparent
            Button262.BackColor = Color.Transparent
            Button261.BackColor = Color.Gold
        ElseIf cli263 = 3 Then
            ' Re-selecting choice 3 leaves cli263 at 3 and reapplies the same colours.
            cli263 = 3
            Button263.BackColor = Color.Transparent
            Button262.BackColor = Color.Transparent
            Button261.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Button270 is choice 1 of the cli270 group, which also covers Button269 and Button268.
    ''' </summary>
    Private Sub Button270_Click(sender As Object, e As EventArgs) Handles Button270.Click
        If cli270 = 1 Then
            cli270 = 1
            Button270.BackColor = Color.Gold
            Button269.BackColor = Color.Transparent
            Button268.BackColor = Color.Transparent
        ElseIf cli270 = 2 Then
            cli270 = 1
            Button270.BackColor = Color.Gold
            Button269.BackColor = Color.Transparent
            Button268.BackColor = Color.Transparent
        ElseIf cli270 = 3 Then
            cli270 = 1
            Button270.BackColor = Color.Gold
            Button269.BackColor = Color.Transparent
            Button268.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button269 stores 2 in cli270. Like every handler here, it has no Else branch, so a field
    ''' outside 1 to 3 stays unchanged.
    ''' </summary>
    Private Sub Button269_Click(sender As Object, e As EventArgs) Handles Button269.Click
        If cli270 = 1 Then
            cli270 = 2
            Button270.BackColor = Color.Transparent
            Button269.BackColor = Color.Gold
            Button268.BackColor = Color.Transparent
        ElseIf cli270 = 2 Then
            cli270 = 2
            Button270.BackColor = Color.Transparent
            Button269.BackColor = Color.Gold
            Button268.BackColor = Color.Transparent
        ElseIf cli270 = 3 Then
            cli270 = 2
            Button270.BackColor = Color.Transparent
            Button269.BackColor = Color.Gold
            Button268.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button268 stores 3 in cli270. Starting from 2, Button269 loses its gold and Button268 gains
    ''' it.
    ''' </summary>
    Private Sub Button268_Click(sender As Object, e As EventArgs) Handles Button268.Click
        If cli270 = 1 Then
            cli270 = 3
            Button270.BackColor = Color.Transparent
            Button269.BackColor = Color.Transparent
            Button268.BackColor = Color.Gold
        ElseIf cli270 = 2 Then
            cli270 = 3
            Button270.BackColor = Color.Transparent
            Button269.BackColor = Color.Transparent
            Button268.BackColor = Color.Gold
        ElseIf cli270 = 3 Then
            cli270 = 3
            Button270.BackColor = Color.Transparent
            Button269.BackColor = Color.Transparent
            Button268.BackColor = Color.Gold
        End If
    End Sub


    ''' <summary>
    ''' Button277 is choice 1 of the cli277 group. The handlers below come in mixed order, with
    ''' cli333 and cli326 between them, but each one touches only its own group's field and buttons.
    ''' </summary>
    Private Sub Button277_Click(sender As Object, e As EventArgs) Handles Button277.Click
        If cli277 = 1 Then
            cli277 = 1
            Button277.BackColor = Color.Gold
            Button276.BackColor = Color.Transparent
            Button275.BackColor = Color.Transparent
        ElseIf cli277 = 2 Then
            cli277 = 1
            Button277.BackColor = Color.Gold
            Button276.BackColor = Color.Transparent
            Button275.BackColor = Color.Transparent
        ElseIf cli277 = 3 Then
            cli277 = 1
            Button277.BackColor = Color.Gold
            Button276.BackColor = Color.Transparent
            Button275.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button333 is choice 1 of the cli333 group, which also covers Button332 and Button331.
    ''' Clicking it never affects cli277 or cli326.
    ''' </summary>
    Private Sub Button333_Click(sender As Object, e As EventArgs) Handles Button333.Click
        If cli333 = 1 Then
            cli333 = 1
            Button333.BackColor = Color.Gold
            Button332.BackColor = Color.Transparent
            Button331.BackColor = Color.Transparent
        ElseIf cli333 = 2 Then
            cli333 = 1
            Button333.BackColor = Color.Gold
            Button332.BackColor = Color.Transparent
            Button331.BackColor = Color.Transparent
        ElseIf cli333 = 3 Then
            cli333 = 1
            Button333.BackColor = Color.Gold
            Button332.BackColor = Color.Transparent
            Button331.BackColor = Color.Transparent
        End If
    End Sub


    ''' <summary>
    ''' Button326 is choice 1 of the cli326 group, which also covers Button325 and Button324.
    ''' </summary>
    Private Sub Button326_Click(sender As Object, e As EventArgs) Handles Button326.Click
        If cli326 = 1 Then
            cli326 = 1
            Button326.BackColor = Color.Gold
            Button325.BackColor = Color.Transparent
            Button324.BackColor = Color.Transparent
        ElseIf cli326 = 2 Then
            cli326 = 1
            Button326.BackColor = Color.Gold
            Button325.BackColor = Color.Transparent
            Button324.BackColor = Color.Transparent
        ElseIf cli326 = 3 Then
            cli326 = 1
            Button326.BackColor = Color.Gold
            Button325.BackColor = Color.Transparent
            Button324.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button276 stores 2 in cli277. From cli277 = 3, Button275 goes transparent and Button276
    ''' turns gold.
    ''' </summary>
    Private Sub Button276_Click(sender As Object, e As EventArgs) Handles Button276.Click
        If cli277 = 1 Then
            cli277 = 2
            Button277.BackColor = Color.Transparent
            Button276.BackColor = Color.Gold
            Button275.BackColor = Color.Transparent
        ElseIf cli277 = 2 Then
            cli277 = 2
            Button277.BackColor = Color.Transparent
            Button276.BackColor = Color.Gold
            Button275.BackColor = Color.Transparent
        ElseIf cli277 = 3 Then
            cli277 = 2
            Button277.BackColor = Color.Transparent
            Button276.BackColor = Color.Gold
            Button275.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button332 stores 2 in cli333. The stored number is the button's position in its group, not
    ''' any part of its name.
    ''' </summary>
    Private Sub Button332_Click(sender As Object, e As EventArgs) Handles Button332.Click
        If cli333 = 1 Then
            cli333 = 2
            Button333.BackColor = Color.Transparent
            Button332.BackColor = Color.Gold
            Button331.BackColor = Color.Transparent
        ElseIf cli333 = 2 Then
            cli333 = 2
            Button333.BackColor = Color.Transparent
            Button332.BackColor = Color.Gold
            Button331.BackColor = Color.Transparent
        ElseIf cli333 = 3 Then
            cli333 = 2
            Button333.BackColor = Color.Transparent
            Button332.BackColor = Color.Gold
            Button331.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button325 stores 2 in cli326, whatever the group's prior choice was among 1, 2 and 3.
    ''' </summary>
    Private Sub Button325_Click(sender As Object, e As EventArgs) Handles Button325.Click
        If cli326 = 1 Then
            cli326 = 2
            Button326.BackColor = Color.Transparent
            Button325.BackColor = Color.Gold
            Button324.BackColor = Color.Transparent
        ElseIf cli326 = 2 Then
            cli326 = 2
            Button326.BackColor = Color.Transparent
            Button325.BackColor = Color.Gold
            Button324.BackColor = Color.Transparent
        ElseIf cli326 = 3 Then
            cli326 = 2
            Button326.BackColor = Color.Transparent
            Button325.BackColor = Color.Gold
            Button324.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button275 stores 3 in cli277. This completes the group's mapping: Button277 gives 1,
    ''' Button276 gives 2 and Button275 gives 3.
    ''' </summary>
    Private Sub Button275_Click(sender As Object, e As EventArgs) Handles Button275.Click
        If cli277 = 1 Then
            cli277 = 3
            Button277.BackColor = Color.Transparent
            Button276.BackColor = Color.Transparent
            Button275.BackColor = Color.Gold
        ElseIf cli277 = 2 Then
            cli277 = 3
            Button277.BackColor = Color.Transparent
            Button276.BackColor = Color.Transparent
            Button275.BackColor = Color.Gold
        ElseIf cli277 = 3 Then
            cli277 = 3
            Button277.BackColor = Color.Transparent
            Button276.BackColor = Color.Transparent
            Button275.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Button331 stores 3 in cli333. From cli333 = 1, Button333 loses the gold to Button331.
    ''' </summary>
    Private Sub Button331_Click(sender As Object, e As EventArgs) Handles Button331.Click
        If cli333 = 1 Then
            cli333 = 3
            Button333.BackColor = Color.Transparent
            Button332.BackColor = Color.Transparent
            Button331.BackColor = Color.Gold
        ElseIf cli333 = 2 Then
            cli333 = 3
            Button333.BackColor = Color.Transparent
            Button332.BackColor = Color.Transparent
            Button331.BackColor = Color.Gold
        ElseIf cli333 = 3 Then
            cli333 = 3
            Button333.BackColor = Color.Transparent
            Button332.BackColor = Color.Transparent
            Button331.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Button324 stores 3 in cli326. This completes that group's mapping, descending from Button326
    ''' as 1.
    ''' </summary>
    Private Sub Button324_Click(sender As Object, e As EventArgs) Handles Button324.Click
        If cli326 = 1 Then
            cli326 = 3
            Button326.BackColor = Color.Transparent
            Button325.BackColor = Color.Transparent
            Button324.BackColor = Color.Gold
        ElseIf cli326 = 2 Then
            cli326 = 3
            Button326.BackColor = Color.Transparent
            Button325.BackColor = Color.Transparent
            Button324.BackColor = Color.Gold
        ElseIf cli326 = 3 Then
            cli326 = 3
            Button326.BackColor = Color.Transparent
            Button325.BackColor = Color.Transparent
            Button324.BackColor = Color.Gold
        End If
    End Sub



    ''' <summary>
    ''' Button284 is choice 1 of the cli284 group, which also covers Button283 and Button282.
    ''' </summary>
    Private Sub Button284_Click(sender As Object, e As EventArgs) Handles Button284.Click
        If cli284 = 1 Then
            cli284 = 1
            Button284.BackColor = Color.Gold
            Button283.BackColor = Color.Transparent
            Button282.BackColor = Color.Transparent
        ElseIf cli284 = 2 Then
            cli284 = 1
            Button284.BackColor = Color.Gold
            Button283.BackColor = Color.Transparent
            Button282.BackColor = Color.Transparent
        ElseIf cli284 = 3 Then
            cli284 = 1
            Button284.BackColor = Color.Gold
            Button283.BackColor = Color.Transparent
            Button282.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button283 stores 2 in cli284. Whatever was gold before, only Button283 is gold afterwards.
    ''' </summary>
    Private Sub Button283_Click(sender As Object, e As EventArgs) Handles Button283.Click
        If cli284 = 1 Then
            cli284 = 2
            Button284.BackColor = Color.Transparent
            Button283.BackColor = Color.Gold
            Button282.BackColor = Color.Transparent
        ElseIf cli284 = 2 Then
            cli284 = 2
            Button284.BackColor = Color.Transparent
            Button283.BackColor = Color.Gold
            Button282.BackColor = Color.Transparent
        ElseIf cli284 = 3 Then
            cli284 = 2
            Button284.BackColor = Color.Transparent
            Button283.BackColor = Color.Gold
            Button282.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button282 stores 3 in cli284. Pressing it twice in a row leaves the same state as pressing
    ''' it once.
    ''' </summary>
    Private Sub Button282_Click(sender As Object, e As EventArgs) Handles Button282.Click
        If cli284 = 1 Then
            cli284 = 3
            Button284.BackColor = Color.Transparent
            Button283.BackColor = Color.Transparent
            Button282.BackColor = Color.Gold
        ElseIf cli284 = 2 Then
            cli284 = 3
            Button284.BackColor = Color.Transparent
            Button283.BackColor = Color.Transparent
            Button282.BackColor = Color.Gold
        ElseIf cli284 = 3 Then
            cli284 = 3
            Button284.BackColor = Color.Transparent
            Button283.BackColor = Color.Transparent
            Button282.BackColor = Color.Gold
        End If
    End Sub


    ''' <summary>
    ''' Button291 is choice 1 of the cli291 group, which also covers Button290 and Button289.
    ''' </summary>
    Private Sub Button291_Click(sender As Object, e As EventArgs) Handles Button291.Click
        If cli291 = 1 Then
            cli291 = 1
            Button291.BackColor = Color.Gold
            Button290.BackColor = Color.Transparent
            Button289.BackColor = Color.Transparent
        ElseIf cli291 = 2 Then
            cli291 = 1
            Button291.BackColor = Color.Gold
            Button290.BackColor = Color.Transparent
            Button289.BackColor = Color.Transparent
        ElseIf cli291 = 3 Then
            cli291 = 1
            Button291.BackColor = Color.Gold
            Button290.BackColor = Color.Transparent
            Button289.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button290 stores 2 in cli291. From 1, Button291 goes transparent and Button290 turns gold.
    ''' </summary>
    Private Sub Button290_Click(sender As Object, e As EventArgs) Handles Button290.Click
        If cli291 = 1 Then
            cli291 = 2
            Button291.BackColor = Color.Transparent
            Button290.BackColor = Color.Gold
            Button289.BackColor = Color.Transparent
        ElseIf cli291 = 2 Then
            cli291 = 2
            Button291.BackColor = Color.Transparent
            Button290.BackColor = Color.Gold
            Button289.BackColor = Color.Transparent
        ElseIf cli291 = 3 Then
            cli291 = 2
            Button291.BackColor = Color.Transparent
            Button290.BackColor = Color.Gold
            Button289.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button289 stores 3 in cli291, with the same range rule as the other groups.
    ''' </summary>
    Private Sub Button289_Click(sender As Object, e As EventArgs) Handles Button289.Click
        If cli291 = 1 Then
            cli291 = 3
            Button291.BackColor = Color.Transparent
            Button290.BackColor = Color.Transparent
            Button289.BackColor = Color.Gold
        ElseIf cli291 = 2 Then
            cli291 = 3
            Button291.BackColor = Color.Transparent
            Button290.BackColor = Color.Transparent
            Button289.BackColor = Color.Gold
        ElseIf cli291 = 3 Then
            cli291 = 3
            Button291.BackColor = Color.Transparent
            Button290.BackColor = Color.Transparent
            Button289.BackColor = Color.Gold
        End If
    End Sub


    ''' <summary>
    ''' Button298 is choice 1 of the cli298 group, which also covers Button297 and Button296.
    ''' </summary>
    Private Sub Button298_Click(sender As Object, e As EventArgs) Handles Button298.Click
        If cli298 = 1 Then
            cli298 = 1
            Button298.BackColor = Color.Gold
            Button297.BackColor = Color.Transparent
            Button296.BackColor = Color.Transparent
        ElseIf cli298 = 2 Then
            cli298 = 1
            Button298.BackColor = Color.Gold
            Button297.BackColor = Color.Transparent
            Button296.BackColor = Color.Transparent
        ElseIf cli298 = 3 Then
            cli298 = 1
            Button298.BackColor = Color.Gold
            Button297.BackColor = Color.Transparent
            Button296.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button297 stores 2 in cli298. From cli298 = 3, the gold moves from Button296 to Button297.
    ''' </summary>
    Private Sub Button297_Click(sender As Object, e As EventArgs) Handles Button297.Click
        If cli298 = 1 Then
            cli298 = 2
            Button298.BackColor = Color.Transparent
            Button297.BackColor = Color.Gold
            Button296.BackColor = Color.Transparent
        ElseIf cli298 = 2 Then
            cli298 = 2
            Button298.BackColor = Color.Transparent
            Button297.BackColor = Color.Gold
            Button296.BackColor = Color.Transparent
        ElseIf cli298 = 3 Then
            cli298 = 2
            Button298.BackColor = Color.Transparent
            Button297.BackColor = Color.Gold
            Button296.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button296 stores 3 in cli298. It follows the same branch structure as every other handler in
    ''' the class.
    ''' </summary>
    Private Sub Button296_Click(sender As Object, e As EventArgs) Handles Button296.Click
        If cli298 = 1 Then
            cli298 = 3
            Button298.BackColor = Color.Transparent
            Button297.BackColor = Color.Transparent
            Button296.BackColor = Color.Gold
        ElseIf cli298 = 2 Then
            cli298 = 3
            Button298.BackColor = Color.Transparent
            Button297.BackColor = Color.Transparent
            Button296.BackColor = Color.Gold
        ElseIf cli298 = 3 Then
            ' Repeating choice 3 leaves cli298 at 3, with Button296 gold and the other two
            ' transparent.
            cli298 = 3
            Button298.BackColor = Color.Transparent
            Button297.BackColor = Color.Transparent
            Button296.BackColor = Color.Gold
        End If
    End Sub
End Class
