' Turns the form's buttons into groups of three mutually exclusive choices, each group backed by
' one field (cli214, cli563, cli556, cli570, cli573, cli576, cli598, cli221, cli228, cli235,
' cli242, cli312, cli249) that holds 1, 2 or 3. Clicking a button writes its position into its
' group's field, paints that button Gold and paints its two partners Transparent, so after a
' handled click the field and the colours agree. A handler acts only when its field already holds
' 1, 2 or 3; any other value leaves both the field and the colours untouched, so the field must
' hold one of these values before the group responds to clicks. Groups share no state, and within
' a group the handlers share only that one field.
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes Button214 the choice of the cli214 group, whose members are Button214 (value 1),
    ''' Button213 (value 2) and Button212 (value 3). Every branch ends in the same state, so the
    ''' result does not depend on which of the three values was held: for example cli214 = 3 fails
    ''' the first two tests, matches the third, becomes 1, and Button212 drops from Gold to
    ''' Transparent while Button214 turns Gold.
    ''' </summary>
    Private Sub Button214_Click(sender As Object, e As EventArgs) Handles Button214.Click
        ' A repeat click on the button already chosen lands in this branch; the field keeps 1 and
        ' the same colours are written again, so a second click leaves the group as it was.
        If cli214 = 1 Then
            cli214 = 1
            Button214.BackColor = Color.Gold
            Button213.BackColor = Color.Transparent
            Button212.BackColor = Color.Transparent
            Exit Sub
        End If
        ' Coming from position 2 or 3, the highlight leaves Button213 or Button212; both partners
        ' are set Transparent regardless, so the handler never needs to know which one was Gold.
        If cli214 = 2 Then
            cli214 = 1
            Button214.BackColor = Color.Gold
            Button213.BackColor = Color.Transparent
            Button212.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli214 = 3 Then
            cli214 = 1
            Button214.BackColor = Color.Gold
            Button213.BackColor = Color.Transparent
            Button212.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button213, value 2, the choice of the cli214 group. Colours are written for all three
    ''' buttons rather than only the two that changed, so the group ends with exactly one Gold
    ''' button even if the colours had drifted from the field.
    ''' </summary>
    Private Sub Button213_Click(sender As Object, e As EventArgs) Handles Button213.Click
        If cli214 = 1 Then
            cli214 = 2
            Button214.BackColor = Color.Transparent
            Button213.BackColor = Color.Gold
            Button212.BackColor = Color.Transparent
            ' Exit Sub fixes the order here: without it the field, now 2, would match the next
            ' test and run the same body a second time. With it, each click runs exactly one
            ' branch.
            Exit Sub
        End If
        If cli214 = 2 Then
            cli214 = 2
            Button214.BackColor = Color.Transparent
            Button213.BackColor = Color.Gold
            Button212.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli214 = 3 Then
            cli214 = 2
            Button214.BackColor = Color.Transparent
            Button213.BackColor = Color.Gold
            Button212.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button212, value 3, the choice of the cli214 group, the last of its three positions.
    ''' </summary>
    Private Sub Button212_Click(sender As Object, e As EventArgs) Handles Button212.Click
        ' The field is tested only for 1, 2 and 3; a value such as 0 matches no test, so the click
        ' changes neither cli214 nor any colour.
        If cli214 = 1 Then
            cli214 = 3
            Button214.BackColor = Color.Transparent
            Button213.BackColor = Color.Transparent
            Button212.BackColor = Color.Gold
            Exit Sub
        End If
        If cli214 = 2 Then
            cli214 = 3
            Button214.BackColor = Color.Transparent
            Button213.BackColor = Color.Transparent
            Button212.BackColor = Color.Gold
            Exit Sub
        End If
        ' Clicking Button212 while it is already chosen ends here and reapplies the same state.
        If cli214 = 3 Then
            cli214 = 3
            Button214.BackColor = Color.Transparent
            Button213.BackColor = Color.Transparent
            Button212.BackColor = Color.Gold
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button563 the choice of the cli563 group. Unlike the cli214 group, button numbers here
    ''' rise with the stored value: Button563 is 1, Button564 is 2 and Button565 is 3. The field is
    ''' still named after the button that holds value 1.
    ''' </summary>
    Private Sub Button563_Click(sender As Object, e As EventArgs) Handles Button563.Click
        If cli563 = 1 Then
            cli563 = 1
            Button563.BackColor = Color.Gold
            Button564.BackColor = Color.Transparent
            Button565.BackColor = Color.Transparent
            Exit Sub
        End If
        ' From 2, cli563 becomes 1 and Button564 loses Gold; Button565 is reset as well, which
        ' keeps one Gold button without tracking the old choice.
        If cli563 = 2 Then
            cli563 = 1
            Button563.BackColor = Color.Gold
            Button564.BackColor = Color.Transparent
            Button565.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli563 = 3 Then
            cli563 = 1
            Button563.BackColor = Color.Gold
            Button564.BackColor = Color.Transparent
            Button565.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button564, value 2, the choice of the cli563 group. All three branches write the same
    ''' final state, so the handler behaves as a plain assignment of 2 guarded by a check that
    ''' cli563 is 1, 2 or 3.
    ''' </summary>
    Private Sub Button564_Click(sender As Object, e As EventArgs) Handles Button564.Click
        If cli563 = 1 Then
            cli563 = 2
            Button563.BackColor = Color.Transparent
            Button564.BackColor = Color.Gold
            Button565.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli563 = 2 Then
            cli563 = 2
            Button563.BackColor = Color.Transparent
            Button564.BackColor = Color.Gold
            Button565.BackColor = Color.Transparent
            Exit Sub
        End If
        ' Example: cli563 = 3 matches here, becomes 2, Button565 turns Transparent and Button564
        ' turns Gold.
        If cli563 = 3 Then
            cli563 = 2
            Button563.BackColor = Color.Transparent
            Button564.BackColor = Color.Gold
            Button565.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button565, value 3, the choice of the cli563 group.
    ''' </summary>
    Private Sub Button565_Click(sender As Object, e As EventArgs) Handles Button565.Click
        ' If cli563 holds a value outside 1 to 3, none of these tests match and Button565 stays
        ' uncoloured after the click.
        If cli563 = 1 Then
            cli563 = 3
            Button563.BackColor = Color.Transparent
            Button564.BackColor = Color.Transparent
            Button565.BackColor = Color.Gold
            Exit Sub
        End If
        If cli563 = 2 Then
            cli563 = 3
            Button563.BackColor = Color.Transparent
            Button564.BackColor = Color.Transparent
            Button565.BackColor = Color.Gold
            Exit Sub
        End If
        If cli563 = 3 Then
            cli563 = 3
            Button563.BackColor = Color.Transparent
            Button564.BackColor = Color.Transparent
            Button565.BackColor = Color.Gold
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button556, value 1, the choice of the cli556 group of Button556, Button557 and
    ''' Button558. After a handled click, reading cli556 tells which of the three is shown Gold.
    ''' </summary>
    Private Sub Button556_Click(sender As Object, e As EventArgs) Handles Button556.Click
        If cli556 = 1 Then
            cli556 = 1
            Button556.BackColor = Color.Gold
            Button557.BackColor = Color.Transparent
            Button558.BackColor = Color.Transparent
            Exit Sub
        End If
        ' Any starting value among 1, 2 and 3 leads to the same writes, so only whether the value
        ' is in that range decides if the click has an effect.
        If cli556 = 2 Then
            cli556 = 1
            Button556.BackColor = Color.Gold
            Button557.BackColor = Color.Transparent
            Button558.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli556 = 3 Then
            cli556 = 1
            Button556.BackColor = Color.Gold
            Button557.BackColor = Color.Transparent
            Button558.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button557, value 2, the choice of the cli556 group.
    ''' </summary>
    Private Sub Button557_Click(sender As Object, e As EventArgs) Handles Button557.Click
        If cli556 = 1 Then
            cli556 = 2
            Button556.BackColor = Color.Transparent
            Button557.BackColor = Color.Gold
            Button558.BackColor = Color.Transparent
            Exit Sub
        End If
        ' When Button557 is already chosen, the assignment keeps 2 and the colours are written
        ' again unchanged.
        If cli556 = 2 Then
            cli556 = 2
            Button556.BackColor = Color.Transparent
            Button557.BackColor = Color.Gold
            Button558.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli556 = 3 Then
            cli556 = 2
            Button556.BackColor = Color.Transparent
            Button557.BackColor = Color.Gold
            Button558.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button558, value 3, the choice of the cli556 group; clicking Button557 and then
    ''' Button558 leaves cli556 = 3 with only Button558 Gold.
    ''' </summary>
    Private Sub Button558_Click(sender As Object, e As EventArgs) Handles Button558.Click
        If cli556 = 1 Then
            cli556 = 3
            Button556.BackColor = Color.Transparent
            Button557.BackColor = Color.Transparent
            Button558.BackColor = Color.Gold
            Exit Sub
        End If
        If cli556 = 2 Then
            cli556 = 3
            Button556.BackColor = Color.Transparent
            Button557.BackColor = Color.Transparent
            Button558.BackColor = Color.Gold
            Exit Sub
        End If
        If cli556 = 3 Then
            cli556 = 3
            Button556.BackColor = Color.Transparent
            Button557.BackColor = Color.Transparent
            Button558.BackColor = Color.Gold
            ' In the last branch Exit Sub only ends the handler, which would end here anyway.
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button570, value 1, the choice of the cli570 group of Button570, Button571 and
    ''' Button572. The handler touches only cli570 and these three buttons, so a click here never
    ''' changes cli563, cli556 or their buttons.
    ''' </summary>
    Private Sub Button570_Click(sender As Object, e As EventArgs) Handles Button570.Click
        If cli570 = 1 Then
            cli570 = 1
            Button570.BackColor = Color.Gold
            Button571.BackColor = Color.Transparent
            Button572.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli570 = 2 Then
            cli570 = 1
            Button570.BackColor = Color.Gold
            Button571.BackColor = Color.Transparent
            Button572.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli570 = 3 Then
            cli570 = 1
            Button570.BackColor = Color.Gold
            Button571.BackColor = Color.Transparent
            Button572.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button571, value 2, the choice of the cli570 group.
    ''' </summary>
    Private Sub Button571_Click(sender As Object, e As EventArgs) Handles Button571.Click
        If cli570 = 1 Then
            cli570 = 2
            Button570.BackColor = Color.Transparent
            Button571.BackColor = Color.Gold
            Button572.BackColor = Color.Transparent
            Exit Sub
        End If
        ' Already at 2, so in effect nothing changes.
        If cli570 = 2 Then
            cli570 = 2
            Button570.BackColor = Color.Transparent
            Button571.BackColor = Color.Gold
            Button572.BackColor = Color.Transparent
            Exit Sub
        End If
        ' From 3, the highlight moves from Button572 to Button571.
        If cli570 = 3 Then
            cli570 = 2
            Button570.BackColor = Color.Transparent
            Button571.BackColor = Color.Gold
            Button572.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button572, value 3, the choice of the cli570 group.
    ''' </summary>
    Private Sub Button572_Click(sender As Object, e As EventArgs) Handles Button572.Click
        ' From 1, cli570 goes straight to 3; positions are set directly rather than stepped, so
        ' Button571 is never Gold along the way.
        If cli570 = 1 Then
            cli570 = 3
            Button570.BackColor = Color.Transparent
            Button571.BackColor = Color.Transparent
            Button572.BackColor = Color.Gold
            Exit Sub
        End If
        If cli570 = 2 Then
            cli570 = 3
            Button570.BackColor = Color.Transparent
            Button571.BackColor = Color.Transparent
            Button572.BackColor = Color.Gold
            Exit Sub
        End If
        If cli570 = 3 Then
            cli570 = 3
            Button570.BackColor = Color.Transparent
            Button571.BackColor = Color.Transparent
            Button572.BackColor = Color.Gold
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button573, value 1, the choice of the cli573 group of Button573, Button574 and
    ''' Button575.
    ''' </summary>
    Private Sub Button573_Click(sender As Object, e As EventArgs) Handles Button573.Click
        If cli573 = 1 Then
            cli573 = 1
            Button573.BackColor = Color.Gold
            Button574.BackColor = Color.Transparent
            Button575.BackColor = Color.Transparent
            Exit Sub
        End If
        ' From 2, Button574 is cleared and Button573 takes the highlight; Button575 is also
        ' written Transparent even though it was already clear.
        If cli573 = 2 Then
            cli573 = 1
            Button573.BackColor = Color.Gold
            Button574.BackColor = Color.Transparent
            Button575.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli573 = 3 Then
            cli573 = 1
            Button573.BackColor = Color.Gold
            Button574.BackColor = Color.Transparent
            Button575.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button574, value 2, the choice of the cli573 group; Button573 and Button575 are
    ''' cleared whichever of them held Gold.
    ''' </summary>
    Private Sub Button574_Click(sender As Object, e As EventArgs) Handles Button574.Click
        If cli573 = 1 Then
            cli573 = 2
            Button573.BackColor = Color.Transparent
            Button574.BackColor = Color.Gold
            Button575.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli573 = 2 Then
            cli573 = 2
            Button573.BackColor = Color.Transparent
            Button574.BackColor = Color.Gold
            Button575.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli573 = 3 Then
            cli573 = 2
            Button573.BackColor = Color.Transparent
            Button574.BackColor = Color.Gold
            Button575.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button575, value 3, the choice of the cli573 group.
    ''' </summary>
    Private Sub Button575_Click(sender As Object, e As EventArgs) Handles Button575.Click
        ' Trace: with cli573 = 1 and Button573 Gold, this branch sets 3, clears Button573 and
        ' Button574, and paints Button575.
        If cli573 = 1 Then
            cli573 = 3
            Button573.BackColor = Color.Transparent
            Button574.BackColor = Color.Transparent
            Button575.BackColor = Color.Gold
            Exit Sub
        End If
        If cli573 = 2 Then
            cli573 = 3
            Button573.BackColor = Color.Transparent
            Button574.BackColor = Color.Transparent
            Button575.BackColor = Color.Gold
            Exit Sub
        End If
        If cli573 = 3 Then
            cli573 = 3
            Button573.BackColor = Color.Transparent
            Button574.BackColor = Color.Transparent
            Button575.BackColor = Color.Gold
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button576, value 1, the choice of the cli576 group of Button576, Button577 and
    ''' Button578.
    ''' </summary>
    Private Sub Button576_Click(sender As Object, e As EventArgs) Handles Button576.Click
        If cli576 = 1 Then
            cli576 = 1
            Button576.BackColor = Color.Gold
            Button577.BackColor = Color.Transparent
            Button578.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli576 = 2 Then
            cli576 = 1
            Button576.BackColor = Color.Gold
            Button577.BackColor = Color.Transparent
            Button578.BackColor = Color.Transparent
            Exit Sub
        End If
        ' From 3, Button578 gives up the highlight to Button576.
        If cli576 = 3 Then
            cli576 = 1
            Button576.BackColor = Color.Gold
            Button577.BackColor = Color.Transparent
            Button578.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button577, value 2, the choice of the cli576 group.
    ''' </summary>
    Private Sub Button577_Click(sender As Object, e As EventArgs) Handles Button577.Click
        If cli576 = 1 Then
            cli576 = 2
            Button576.BackColor = Color.Transparent
            Button577.BackColor = Color.Gold
            Button578.BackColor = Color.Transparent
            Exit Sub
        End If
        ' A repeat click on Button577 keeps cli576 at 2.
        If cli576 = 2 Then
            cli576 = 2
            Button576.BackColor = Color.Transparent
            Button577.BackColor = Color.Gold
            Button578.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli576 = 3 Then
            cli576 = 2
            Button576.BackColor = Color.Transparent
            Button577.BackColor = Color.Gold
            Button578.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button578, value 3, the choice of the cli576 group.
    ''' </summary>
    Private Sub Button578_Click(sender As Object, e As EventArgs) Handles Button578.Click
        If cli576 = 1 Then
            cli576 = 3
            Button576.BackColor = Color.Transparent
            Button577.BackColor = Color.Transparent
            Button578.BackColor = Color.Gold
            Exit Sub
        End If
        If cli576 = 2 Then
            cli576 = 3
            Button576.BackColor = Color.Transparent
            Button577.BackColor = Color.Transparent
            Button578.BackColor = Color.Gold
            Exit Sub
        End If
        ' A repeat click on Button578 lands here and leaves cli576 at 3.
        If cli576 = 3 Then
            cli576 = 3
            Button576.BackColor = Color.Transparent
            Button577.BackColor = Color.Transparent
            Button578.BackColor = Color.Gold
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button598, value 1, the choice of the cli598 group of Button598, Button599 and
    ''' Button600.
    ''' </summary>
    Private Sub Button598_Click(sender As Object, e As EventArgs) Handles Button598.Click
        If cli598 = 1 Then
            cli598 = 1
            Button598.BackColor = Color.Gold
            Button599.BackColor = Color.Transparent
            Button600.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli598 = 2 Then
            cli598 = 1
            Button598.BackColor = Color.Gold
            Button599.BackColor = Color.Transparent
            Button600.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli598 = 3 Then
            cli598 = 1
            Button598.BackColor = Color.Gold
            Button599.BackColor = Color.Transparent
            Button600.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button599, value 2, the choice of the cli598 group.
    ''' </summary>
    Private Sub Button599_Click(sender As Object, e As EventArgs) Handles Button599.Click
        If cli598 = 1 Then
            cli598 = 2
            Button598.BackColor = Color.Transparent
            Button599.BackColor = Color.Gold
            Button600.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli598 = 2 Then
            cli598 = 2
            Button598.BackColor = Color.Transparent
            Button599.BackColor = Color.Gold
            Button600.BackColor = Color.Transparent
            Exit Sub
        End If
        ' Example: cli598 = 3 becomes 2, Button600 is cleared and Button599 is painted Gold.
        If cli598 = 3 Then
            cli598 = 2
            Button598.BackColor = Color.Transparent
            Button599.BackColor = Color.Gold
            Button600.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button600, value 3, the choice of the cli598 group.
    ''' </summary>
    Private Sub Button600_Click(sender As Object, e As EventArgs) Handles Button600.Click
        ' Any cli598 value other than 1, 2 or 3 skips all three branches and leaves Button600 as
        ' it was.
        If cli598 = 1 Then
            cli598 = 3
            Button598.BackColor = Color.Transparent
            Button599.BackColor = Color.Transparent
            Button600.BackColor = Color.Gold
            Exit Sub
        End If
        If cli598 = 2 Then
            cli598 = 3
            Button598.BackColor = Color.Transparent
            Button599.BackColor = Color.Transparent
            Button600.BackColor = Color.Gold
            Exit Sub
        End If
        If cli598 = 3 Then
            cli598 = 3
            Button598.BackColor = Color.Transparent
            Button599.BackColor = Color.Transparent
            Button600.BackColor = Color.Gold
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button221 the choice of the cli221 group. As in the cli214 group, button numbers fall
    ''' as values rise: Button221 is 1, Button220 is 2 and Button219 is 3. Code that reads cli221
    ''' must keep this reversed mapping.
    ''' </summary>
    Private Sub Button221_Click(sender As Object, e As EventArgs) Handles Button221.Click
        If cli221 = 1 Then
            cli221 = 1
            Button221.BackColor = Color.Gold
            Button220.BackColor = Color.Transparent
            Button219.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli221 = 2 Then
            cli221 = 1
            Button221.BackColor = Color.Gold
            Button220.BackColor = Color.Transparent
            Button219.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli221 = 3 Then
            cli221 = 1
            Button221.BackColor = Color.Gold
            Button220.BackColor = Color.Transparent
            Button219.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button220, value 2, the choice of the cli221 group.
    ''' </summary>
    Private Sub Button220_Click(sender As Object, e As EventArgs) Handles Button220.Click
        If cli221 = 1 Then
            cli221 = 2
            Button221.BackColor = Color.Transparent
            Button220.BackColor = Color.Gold
            Button219.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli221 = 2 Then
            cli221 = 2
            Button221.BackColor = Color.Transparent
            Button220.BackColor = Color.Gold
            Button219.BackColor = Color.Transparent
            Exit Sub
        End If
        ' From 3, the highlight moves from Button219 to Button220.
        If cli221 = 3 Then
            cli221 = 2
            Button221.BackColor = Color.Transparent
            Button220.BackColor = Color.Gold
            Button219.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button219, value 3, the choice of the cli221 group; it is the lowest-numbered button
    ''' but holds the highest value.
    ''' </summary>
    Private Sub Button219_Click(sender As Object, e As EventArgs) Handles Button219.Click
        If cli221 = 1 Then
            cli221 = 3
            Button221.BackColor = Color.Transparent
            Button220.BackColor = Color.Transparent
            Button219.BackColor = Color.Gold
            Exit Sub
        End If
        If cli221 = 2 Then
            cli221 = 3
            Button221.BackColor = Color.Transparent
            Button220.BackColor = Color.Transparent
            Button219.BackColor = Color.Gold
            Exit Sub
        End If
        If cli221 = 3 Then
            cli221 = 3
            Button221.BackColor = Color.Transparent
            Button220.BackColor = Color.Transparent
            Button219.BackColor = Color.Gold
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button228, value 1, the choice of the cli228 group, again in falling order: Button228
    ''' is 1, Button227 is 2 and Button226 is 3.
    ''' </summary>
    Private Sub Button228_Click(sender As Object, e As EventArgs) Handles Button228.Click
        If cli228 = 1 Then
            cli228 = 1
            Button228.BackColor = Color.Gold
            Button227.BackColor = Color.Transparent
            Button226.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli228 = 2 Then
            cli228 = 1
            Button228.BackColor = Color.Gold
            Button227.BackColor = Color.Transparent
            Button226.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli228 = 3 Then
            cli228 = 1
            Button228.BackColor = Color.Gold
            Button227.BackColor = Color.Transparent
            Button226.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button227, value 2, the choice of the cli228 group.
    ''' </summary>
    Private Sub Button227_Click(sender As Object, e As EventArgs) Handles Button227.Click
        If cli228 = 1 Then
            cli228 = 2
            Button228.BackColor = Color.Transparent
            Button227.BackColor = Color.Gold
            Button226.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli228 = 2 Then
            cli228 = 2
            Button228.BackColor = Color.Transparent
            Button227.BackColor = Color.Gold
            Button226.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli228 = 3 Then
            cli228 = 2
            Button228.BackColor = Color.Transparent
            Button227.BackColor = Color.Gold
            Button226.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button226, value 3, the choice of the cli228 group.
    ''' </summary>
    Private Sub Button226_Click(sender As Object, e As EventArgs) Handles Button226.Click
        ' Example: cli228 = 1 becomes 3, Button228 loses Gold and Button226 gains it, while
        ' Button227 stays Transparent.
        If cli228 = 1 Then
            cli228 = 3
            Button228.BackColor = Color.Transparent
            Button227.BackColor = Color.Transparent
            Button226.BackColor = Color.Gold
            Exit Sub
        End If
        If cli228 = 2 Then
            cli228 = 3
            Button228.BackColor = Color.Transparent
            Button227.BackColor = Color.Transparent
            Button226.BackColor = Color.Gold
            Exit Sub
        End If
        If cli228 = 3 Then
            cli228 = 3
            Button228.BackColor = Color.Transparent
            Button227.BackColor = Color.Transparent
            Button226.BackColor = Color.Gold
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button235, value 1, the choice of the cli235 group, in which Button234 stands for 2
    ''' and Button233 for 3.
    ''' </summary>
    Private Sub Button235_Click(sender As Object, e As EventArgs) Handles Button235.Click
        If cli235 = 1 Then
            cli235 = 1
            Button235.BackColor = Color.Gold
            Button234.BackColor = Color.Transparent
            Button233.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli235 = 2 Then
            cli235 = 1
            Button235.BackColor = Color.Gold
            Button234.BackColor = Color.Transparent
            Button233.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli235 = 3 Then
            cli235 = 1
            Button235.BackColor = Color.Gold
            Button234.BackColor = Color.Transparent
            Button233.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button234, value 2, the choice of the cli235 group.
    ''' </summary>
    Private Sub Button234_Click(sender As Object, e As EventArgs) Handles Button234.Click
        If cli235 = 1 Then
            cli235 = 2
            Button235.BackColor = Color.Transparent
            Button234.BackColor = Color.Gold
            Button233.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli235 = 2 Then
            cli235 = 2
            Button235.BackColor = Color.Transparent
            Button234.BackColor = Color.Gold
            Button233.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli235 = 3 Then
            cli235 = 2
            Button235.BackColor = Color.Transparent
            Button234.BackColor = Color.Gold
            Button233.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button233, value 3, the choice of the cli235 group.
    ''' </summary>
    Private Sub Button233_Click(sender As Object, e As EventArgs) Handles Button233.Click
        If cli235 = 1 Then
            cli235 = 3
            Button235.BackColor = Color.Transparent
            Button234.BackColor = Color.Transparent
            Button233.BackColor = Color.Gold
            Exit Sub
        End If
        If cli235 = 2 Then
            cli235 = 3
            Button235.BackColor = Color.Transparent
            Button234.BackColor = Color.Transparent
            Button233.BackColor = Color.Gold
            Exit Sub
        End If
        If cli235 = 3 Then
            cli235 = 3
            Button235.BackColor = Color.Transparent
            Button234.BackColor = Color.Transparent
            Button233.BackColor = Color.Gold
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button242, value 1, the choice of the cli242 group, in which Button241 stands for 2
    ''' and Button240 for 3.
    ''' </summary>
    Private Sub Button242_Click(sender As Object, e As EventArgs) Handles Button242.Click
        If cli242 = 1 Then
            cli242 = 1
            Button242.BackColor = Color.Gold
            Button241.BackColor = Color.Transparent
            Button240.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli242 = 2 Then
            cli242 = 1
            Button242.BackColor = Color.Gold
            Button241.BackColor = Color.Transparent
            Button240.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli242 = 3 Then
            cli242 = 1
            Button242.BackColor = Color.Gold
            Button241.BackColor = Color.Transparent
            Button240.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button241, value 2, the choice of the cli242 group.
    ''' </summary>
    Private Sub Button241_Click(sender As Object, e As EventArgs) Handles Button241.Click
        If cli242 = 1 Then
            cli242 = 2
            Button242.BackColor = Color.Transparent
            Button241.BackColor = Color.Gold
            Button240.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli242 = 2 Then
            cli242 = 2
            Button242.BackColor = Color.Transparent
            Button241.BackColor = Color.Gold
            Button240.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli242 = 3 Then
            cli242 = 2
            Button242.BackColor = Color.Transparent
            Button241.BackColor = Color.Gold
            Button240.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button240, value 3, the choice of the cli242 group.
    ''' </summary>
    Private Sub Button240_Click(sender As Object, e As EventArgs) Handles Button240.Click
        If cli242 = 1 Then
            cli242 = 3
            Button242.BackColor = Color.Transparent
            Button241.BackColor = Color.Transparent
            Button240.BackColor = Color.Gold
            Exit Sub
        End If
        If cli242 = 2 Then
            cli242 = 3
            Button242.BackColor = Color.Transparent
            Button241.BackColor = Color.Transparent
            Button240.BackColor = Color.Gold
            Exit Sub
        End If
        If cli242 = 3 Then
            cli242 = 3
            Button242.BackColor = Color.Transparent
            Button241.BackColor = Color.Transparent
            Button240.BackColor = Color.Gold
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button312, value 1, the choice of the cli312 group, in which Button311 stands for 2
    ''' and Button310 for 3.
    ''' </summary>
    Private Sub Button312_Click(sender As Object, e As EventArgs) Handles Button312.Click
        If cli312 = 1 Then
            cli312 = 1
            Button312.BackColor = Color.Gold
            Button311.BackColor = Color.Transparent
            Button310.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli312 = 2 Then
            cli312 = 1
            Button312.BackColor = Color.Gold
            Button311.BackColor = Color.Transparent
            Button310.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli312 = 3 Then
            cli312 = 1
            Button312.BackColor = Color.Gold
            Button311.BackColor = Color.Transparent
            Button310.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button311, value 2, the choice of the cli312 group.
    ''' </summary>
    Private Sub Button311_Click(sender As Object, e As EventArgs) Handles Button311.Click
        If cli312 = 1 Then
            cli312 = 2
            Button312.BackColor = Color.Transparent
            Button311.BackColor = Color.Gold
            Button310.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli312 = 2 Then
            cli312 = 2
            Button312.BackColor = Color.Transparent
            Button311.BackColor = Color.Gold
            Button310.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli312 = 3 Then
            cli312 = 2
            Button312.BackColor = Color.Transparent
            Button311.BackColor = Color.Gold
            Button310.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button310, value 3, the choice of the cli312 group.
    ''' </summary>
    Private Sub Button310_Click(sender As Object, e As EventArgs) Handles Button310.Click
        If cli312 = 1 Then
            cli312 = 3
            Button312.BackColor = Color.Transparent
            Button311.BackColor = Color.Transparent
            Button310.BackColor = Color.Gold
            Exit Sub
        End If
        If cli312 = 2 Then
            cli312 = 3
            Button312.BackColor = Color.Transparent
            Button311.BackColor = Color.Transparent
            Button310.BackColor = Color.Gold
            Exit Sub
        End If
        If cli312 = 3 Then
            cli312 = 3
            Button312.BackColor = Color.Transparent
            Button311.BackColor = Color.Transparent
            Button310.BackColor = Color.Gold
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button249, value 1, the choice of the cli249 group; Button248 stands for 2, and
    ''' Button247 is painted as the third member and is cleared by both handlers here.
    ''' </summary>
    Private Sub Button249_Click(sender As Object, e As EventArgs) Handles Button249.Click
        If cli249 = 1 Then
            cli249 = 1
            Button249.BackColor = Color.Gold
            Button248.BackColor = Color.Transparent
            Button247.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli249 = 2 Then
            cli249 = 1
            Button249.BackColor = Color.Gold
            Button248.BackColor = Color.Transparent
            Button247.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli249 = 3 Then
            cli249 = 1
            Button249.BackColor = Color.Gold
            Button248.BackColor = Color.Transparent
            Button247.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes Button248, value 2, the choice of the cli249 group.
    ''' </summary>
    Private Sub Button248_Click(sender As Object, e As EventArgs) Handles Button248.Click
        If cli249 = 1 Then
            cli249 = 2
            Button249.BackColor = Color.Transparent
            Button248.BackColor = Color.Gold
            Button247.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli249 = 2 Then
            cli249 = 2
            Button249.BackColor = Color.Transparent
            Button248.BackColor = Color.Gold
            Button247.BackColor = Color.Transparent
            Exit Sub
        End If
        ' Example: with cli249 = 3, Button247 is cleared, cli249 becomes 2 and Button248 turns
        ' Gold.
        If cli249 = 3 Then
            cli249 = 2
            Button249.BackColor = Color.Transparent
            Button248.BackColor = Color.Gold
            Button247.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

End Class
