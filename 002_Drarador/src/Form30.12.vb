' Eight groups of three buttons each act as a single-choice selector. Clicking a button stores its
' position (1, 2 or 3) in the group's shared Integer field, paints that button gold and makes the
' other two transparent. Each handler reads and writes only its own group's field and buttons, so
' the groups never affect one another. Every handler branches on the field's current value, but
' all of its branches do the same work. The result therefore depends only on which button was
' clicked, as long as the field already holds 1, 2 or 3. A separate tab item click reuses a
' toolstrip button's handler.
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the first option of the 85/84/83 group: cli85 ends at 1 and Button85 is the only gold
    ''' button of the three. For example, with cli85 at 3, Button83 loses its gold and Button85
    ''' gains it.
    ''' </summary>
    Private Sub Button85_Click(sender As Object, e As EventArgs) Handles Button85.Click

        ' The three branches are identical, so the earlier value only gates whether anything
        ' happens. If cli85 holds anything outside 1 to 3, such as 0, no branch matches and
        ' neither the field nor any color changes.
        If cli85 = 1 Then
            ' Assigning 1 when the field is already 1 leaves the value as it was, but the color
            ' writes below still run, so the three buttons are repainted to match the stored
            ' choice.
            cli85 = 1
            Button85.BackColor = Color.Gold
            Button84.BackColor = Color.Transparent
            Button83.BackColor = Color.Transparent
        ElseIf cli85 = 2 Then
            cli85 = 1
            Button85.BackColor = Color.Gold
            Button84.BackColor = Color.Transparent
            Button83.BackColor = Color.Transparent
        ElseIf cli85 = 3 Then
            cli85 = 1
            Button85.BackColor = Color.Gold
            Button84.BackColor = Color.Transparent
            Button83.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Picks the second option of the same group: records 2 in cli85 and clears Button85 and
    ''' Button83, so at most one of the three buttons is gold at a time.
    ''' </summary>
    Private Sub Button84_Click(sender As Object, e As EventArgs) Handles Button84.Click

        ' The value read here only decides whether the click takes effect; each listed value leads
        ' to cli85 = 2 and the same colors.
        If cli85 = 1 Then
            cli85 = 2
            Button85.BackColor = Color.Transparent
            Button84.BackColor = Color.Gold
            Button83.BackColor = Color.Transparent

        ElseIf cli85 = 2 Then
            cli85 = 2
            Button85.BackColor = Color.Transparent
            Button84.BackColor = Color.Gold
            Button83.BackColor = Color.Transparent
        ElseIf cli85 = 3 Then
            cli85 = 2
            Button85.BackColor = Color.Transparent
            Button84.BackColor = Color.Gold
            Button83.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Picks the third option of the 85/84/83 group. Starting from cli85 = 2, Button84 turns
    ''' transparent, Button83 turns gold, and the field becomes 3.
    ''' </summary>
    Private Sub Button83_Click(sender As Object, e As EventArgs) Handles Button83.Click

        If cli85 = 1 Then
            cli85 = 3
            Button85.BackColor = Color.Transparent
            Button84.BackColor = Color.Transparent
            Button83.BackColor = Color.Gold
        ElseIf cli85 = 2 Then
            cli85 = 3
            Button85.BackColor = Color.Transparent
            Button84.BackColor = Color.Transparent
            Button83.BackColor = Color.Gold
        ElseIf cli85 = 3 Then
            cli85 = 3
            Button85.BackColor = Color.Transparent
            Button84.BackColor = Color.Transparent
            Button83.BackColor = Color.Gold
        End If

    End Sub
    ''' <summary>
    ''' The 82/81/80 group follows the same pattern but keeps its choice in cli82. Selecting here
    ''' leaves cli85 and its buttons untouched.
    ''' </summary>
    Private Sub Button82_Click(sender As Object, e As EventArgs) Handles Button82.Click

        ' A value of cli82 outside 1 to 3 makes this click do nothing, because no branch matches.
        If cli82 = 1 Then
            cli82 = 1
            Button82.BackColor = Color.Gold
            Button81.BackColor = Color.Transparent
            Button80.BackColor = Color.Transparent
        ElseIf cli82 = 2 Then
            cli82 = 1
            Button82.BackColor = Color.Gold
            Button81.BackColor = Color.Transparent
            Button80.BackColor = Color.Transparent
        ElseIf cli82 = 3 Then
            cli82 = 1
            Button82.BackColor = Color.Gold
            Button81.BackColor = Color.Transparent
            Button80.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Second option of the 82/81/80 group: cli82 becomes 2 and only Button81 is gold afterwards,
    ''' whichever of the three was gold before.
    ''' </summary>
    Private Sub Button81_Click(sender As Object, e As EventArgs) Handles Button81.Click

        If cli82 = 1 Then
            cli82 = 2
            Button82.BackColor = Color.Transparent
            Button81.BackColor = Color.Gold
            Button80.BackColor = Color.Transparent

        ElseIf cli82 = 2 Then
            cli82 = 2
            Button82.BackColor = Color.Transparent
            Button81.BackColor = Color.Gold
            Button80.BackColor = Color.Transparent
        ElseIf cli82 = 3 Then
            cli82 = 2
            Button82.BackColor = Color.Transparent
            Button81.BackColor = Color.Gold
            Button80.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Third option of the 82/81/80 group: sets cli82 to 3 and moves the gold to Button80.
    ''' </summary>
    Private Sub Button80_Click(sender As Object, e As EventArgs) Handles Button80.Click

        If cli82 = 1 Then
            cli82 = 3
            Button82.BackColor = Color.Transparent
            Button81.BackColor = Color.Transparent
            Button80.BackColor = Color.Gold
        ElseIf cli82 = 2 Then
            cli82 = 3
            Button82.BackColor = Color.Transparent
            Button81.BackColor = Color.Transparent
            Button80.BackColor = Color.Gold
        ElseIf cli82 = 3 Then
            cli82 = 3
            Button82.BackColor = Color.Transparent
            Button81.BackColor = Color.Transparent
            Button80.BackColor = Color.Gold
        End If

    End Sub
    ''' <summary>
    ''' The 358/357/356 group stores its choice in cli358. This handler selects position 1, so
    ''' Button358 is gold and the other two are transparent.
    ''' </summary>
    Private Sub Button358_Click(sender As Object, e As EventArgs) Handles Button358.Click

        ' The branches differ only in the value they test; a value of 1, 2 or 3 gives the same
        ' result, and any other value gives none.
        If cli358 = 1 Then
            cli358 = 1
            Button358.BackColor = Color.Gold
            Button357.BackColor = Color.Transparent
            Button356.BackColor = Color.Transparent
        ElseIf cli358 = 2 Then
            cli358 = 1
            Button358.BackColor = Color.Gold
            Button357.BackColor = Color.Transparent
            Button356.BackColor = Color.Transparent
        ElseIf cli358 = 3 Then
            cli358 = 1
            Button358.BackColor = Color.Gold
            Button357.BackColor = Color.Transparent
            Button356.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Selects position 2 of the 358/357/356 group. For example, from cli358 = 1, Button358 goes
    ''' transparent, Button357 goes gold, and the field becomes 2.
    ''' </summary>
    Private Sub Button357_Click(sender As Object, e As EventArgs) Handles Button357.Click

        If cli358 = 1 Then
            cli358 = 2
            Button358.BackColor = Color.Transparent
            Button357.BackColor = Color.Gold
            Button356.BackColor = Color.Transparent

        ElseIf cli358 = 2 Then
            cli358 = 2
            Button358.BackColor = Color.Transparent
            Button357.BackColor = Color.Gold
            Button356.BackColor = Color.Transparent
        ElseIf cli358 = 3 Then
            cli358 = 2
            Button358.BackColor = Color.Transparent
            Button357.BackColor = Color.Gold
            Button356.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Selects position 3 of the 358/357/356 group, leaving Button356 as the only gold button and
    ''' cli358 at 3.
    ''' </summary>
    Private Sub Button356_Click(sender As Object, e As EventArgs) Handles Button356.Click

        If cli358 = 1 Then
            cli358 = 3
            Button358.BackColor = Color.Transparent
            Button357.BackColor = Color.Transparent
            Button356.BackColor = Color.Gold
        ElseIf cli358 = 2 Then
            cli358 = 3
            Button358.BackColor = Color.Transparent
            Button357.BackColor = Color.Transparent
            Button356.BackColor = Color.Gold
        ElseIf cli358 = 3 Then
            cli358 = 3
            Button358.BackColor = Color.Transparent
            Button357.BackColor = Color.Transparent
            Button356.BackColor = Color.Gold
        End If

    End Sub
    ''' <summary>
    ''' The 355/354/353 group keeps its choice in cli355. This first-position handler sets it to 1
    ''' and highlights Button355.
    ''' </summary>
    Private Sub Button355_Click(sender As Object, e As EventArgs) Handles Button355.Click

        ' The current value must already be 1, 2 or 3 for the click to register.
        If cli355 = 1 Then
            cli355 = 1
            Button355.BackColor = Color.Gold
            Button354.BackColor = Color.Transparent
            Button353.BackColor = Color.Transparent
        ElseIf cli355 = 2 Then
            cli355 = 1
            Button355.BackColor = Color.Gold
            Button354.BackColor = Color.Transparent
            Button353.BackColor = Color.Transparent
        ElseIf cli355 = 3 Then
            cli355 = 1
            Button355.BackColor = Color.Gold
            Button354.BackColor = Color.Transparent
            Button353.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Second position of the 355/354/353 group: cli355 becomes 2 and Button354 turns gold, with
    ''' its two siblings cleared.
    ''' </summary>
    Private Sub Button354_Click(sender As Object, e As EventArgs) Handles Button354.Click

        If cli355 = 1 Then
            cli355 = 2
            Button355.BackColor = Color.Transparent
            Button354.BackColor = Color.Gold
            Button353.BackColor = Color.Transparent

        ElseIf cli355 = 2 Then
            cli355 = 2
            Button355.BackColor = Color.Transparent
            Button354.BackColor = Color.Gold
            Button353.BackColor = Color.Transparent
        ElseIf cli355 = 3 Then
            cli355 = 2
            Button355.BackColor = Color.Transparent
            Button354.BackColor = Color.Gold
            Button353.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Third position of the 355/354/353 group: cli355 becomes 3. Starting from 1, Button355 loses
    ''' its gold to Button353.
    ''' </summary>
    Private Sub Button353_Click(sender As Object, e As EventArgs) Handles Button353.Click

        If cli355 = 1 Then
            cli355 = 3
            Button355.BackColor = Color.Transparent
            Button354.BackColor = Color.Transparent
            Button353.BackColor = Color.Gold
        ElseIf cli355 = 2 Then
            cli355 = 3
            Button355.BackColor = Color.Transparent
            Button354.BackColor = Color.Transparent
            Button353.BackColor = Color.Gold
        ElseIf cli355 = 3 Then
            cli355 = 3
            Button355.BackColor = Color.Transparent
            Button354.BackColor = Color.Transparent
            Button353.BackColor = Color.Gold
        End If

    End Sub

    ''' <summary>
    ''' The 352/351/350 group uses cli352. Choosing position 1 sets the field to 1 and makes
    ''' Button352 gold.
    ''' </summary>
    Private Sub Button352_Click(sender As Object, e As EventArgs) Handles Button352.Click

        ' Any value outside 1 to 3 skips every branch, so the group stays unchanged.
        If cli352 = 1 Then
            cli352 = 1
            Button352.BackColor = Color.Gold
            Button351.BackColor = Color.Transparent
            Button350.BackColor = Color.Transparent
        ElseIf cli352 = 2 Then
            cli352 = 1
            Button352.BackColor = Color.Gold
            Button351.BackColor = Color.Transparent
            Button350.BackColor = Color.Transparent
        ElseIf cli352 = 3 Then
            cli352 = 1
            Button352.BackColor = Color.Gold
            Button351.BackColor = Color.Transparent
            Button350.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Second position of the 352/351/350 group: writes 2 to cli352 and makes Button351 the only
    ''' gold button.
    ''' </summary>
    Private Sub Button351_Click(sender As Object, e As EventArgs) Handles Button351.Click

        If cli352 = 1 Then
            cli352 = 2
            Button352.BackColor = Color.Transparent
            Button351.BackColor = Color.Gold
            Button350.BackColor = Color.Transparent

        ElseIf cli352 = 2 Then
            cli352 = 2
            Button352.BackColor = Color.Transparent
            Button351.BackColor = Color.Gold
            Button350.BackColor = Color.Transparent
        ElseIf cli352 = 3 Then
            cli352 = 2
            Button352.BackColor = Color.Transparent
            Button351.BackColor = Color.Gold
            Button350.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Third position of the 352/351/350 group: writes 3 to cli352 and moves the gold to Button350.
    ''' </summary>
    Private Sub Button350_Click(sender As Object, e As EventArgs) Handles Button350.Click

        If cli352 = 1 Then
            cli352 = 3
            Button352.BackColor = Color.Transparent
            Button351.BackColor = Color.Transparent
            Button350.BackColor = Color.Gold
        ElseIf cli352 = 2 Then
            cli352 = 3
            Button352.BackColor = Color.Transparent
            Button351.BackColor = Color.Transparent
            Button350.BackColor = Color.Gold
        ElseIf cli352 = 3 Then
            cli352 = 3
            Button352.BackColor = Color.Transparent
            Button351.BackColor = Color.Transparent
            Button350.BackColor = Color.Gold
        End If

    End Sub
    ''' <summary>
    ''' The 79/78/77 group stores its choice in cli79. This handler selects position 1 and paints
    ''' Button79 gold.
    ''' </summary>
    Private Sub Button79_Click(sender As Object, e As EventArgs) Handles Button79.Click

        ' As in the other groups, the earlier value only gates the update; 1, 2 and 3 all give the
        ' same outcome.
        If cli79 = 1 Then
            cli79 = 1
            Button79.BackColor = Color.Gold
            Button78.BackColor = Color.Transparent
            Button77.BackColor = Color.Transparent
        ElseIf cli79 = 2 Then
            cli79 = 1
            Button79.BackColor = Color.Gold
            Button78.BackColor = Color.Transparent
            Button77.BackColor = Color.Transparent
        ElseIf cli79 = 3 Then
            cli79 = 1
            Button79.BackColor = Color.Gold
            Button78.BackColor = Color.Transparent
            Button77.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Second position of the 79/78/77 group. For example, from cli79 = 3, Button77 goes
    ''' transparent, Button78 goes gold, and cli79 becomes 2.
    ''' </summary>
    Private Sub Button78_Click(sender As Object, e As EventArgs) Handles Button78.Click

        If cli79 = 1 Then
            cli79 = 2
            Button79.BackColor = Color.Transparent
            Button78.BackColor = Color.Gold
            Button77.BackColor = Color.Transparent

        ElseIf cli79 = 2 Then
            cli79 = 2
            Button79.BackColor = Color.Transparent
            Button78.BackColor = Color.Gold
            Button77.BackColor = Color.Transparent
        ElseIf cli79 = 3 Then
            cli79 = 2
            Button79.BackColor = Color.Transparent
            Button78.BackColor = Color.Gold
            Button77.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Third position of the 79/78/77 group: cli79 becomes 3 and Button77 is the only gold button
    ''' of the three.
    ''' </summary>
    Private Sub Button77_Click(sender As Object, e As EventArgs) Handles Button77.Click

        If cli79 = 1 Then
            cli79 = 3
            Button79.BackColor = Color.Transparent
            Button78.BackColor = Color.Transparent
            Button77.BackColor = Color.Gold
        ElseIf cli79 = 2 Then
            cli79 = 3
            Button79.BackColor = Color.Transparent
            Button78.BackColor = Color.Transparent
            Button77.BackColor = Color.Gold
        ElseIf cli79 = 3 Then
            cli79 = 3
            Button79.BackColor = Color.Transparent
            Button78.BackColor = Color.Transparent
            Button77.BackColor = Color.Gold
        End If

    End Sub
    ''' <summary>
    ''' The 100/99/98 group uses cli100. Position 1 makes Button100 gold and clears Button99 and
    ''' Button98.
    ''' </summary>
    Private Sub Button100_Click(sender As Object, e As EventArgs) Handles Button100.Click

        ' A value other than 1, 2 or 3 in cli100 leaves both the field and the colors as they
        ' were.
        If cli100 = 1 Then
            cli100 = 1
            Button100.BackColor = Color.Gold
            Button99.BackColor = Color.Transparent
            Button98.BackColor = Color.Transparent
        ElseIf cli100 = 2 Then
            cli100 = 1
            Button100.BackColor = Color.Gold
            Button99.BackColor = Color.Transparent
            Button98.BackColor = Color.Transparent
        ElseIf cli100 = 3 Then
            cli100 = 1
            Button100.BackColor = Color.Gold
            Button99.BackColor = Color.Transparent
            Button98.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Second position of the 100/99/98 group: cli100 becomes 2 and Button99 takes the gold.
    ''' </summary>
    Private Sub Button99_Click(sender As Object, e As EventArgs) Handles Button99.Click

        If cli100 = 1 Then
            cli100 = 2
            Button100.BackColor = Color.Transparent
            Button99.BackColor = Color.Gold
            Button98.BackColor = Color.Transparent

        ElseIf cli100 = 2 Then
            cli100 = 2
            Button100.BackColor = Color.Transparent
            Button99.BackColor = Color.Gold
            Button98.BackColor = Color.Transparent
        ElseIf cli100 = 3 Then
            cli100 = 2
            Button100.BackColor = Color.Transparent
            Button99.BackColor = Color.Gold
            Button98.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Third position of the 100/99/98 group: cli100 becomes 3 and Button98 takes the gold.
    ''' </summary>
    Private Sub Button98_Click(sender As Object, e As EventArgs) Handles Button98.Click

        If cli100 = 1 Then
            cli100 = 3
            Button100.BackColor = Color.Transparent
            Button99.BackColor = Color.Transparent
            Button98.BackColor = Color.Gold
        ElseIf cli100 = 2 Then
            cli100 = 3
            Button100.BackColor = Color.Transparent
            Button99.BackColor = Color.Transparent
            Button98.BackColor = Color.Gold
        ElseIf cli100 = 3 Then
            cli100 = 3
            Button100.BackColor = Color.Transparent
            Button99.BackColor = Color.Transparent
            Button98.BackColor = Color.Gold
        End If

    End Sub
    ''' <summary>
    ''' The 97/96/95 group stores its choice in cli97. Position 1 sets the field to 1 and makes
    ''' Button97 gold.
    ''' </summary>
    Private Sub Button97_Click(sender As Object, e As EventArgs) Handles Button97.Click

        ' The click takes effect only when cli97 already holds 1, 2 or 3.
        If cli97 = 1 Then
            cli97 = 1
            Button97.BackColor = Color.Gold
            Button96.BackColor = Color.Transparent
            Button95.BackColor = Color.Transparent
        ElseIf cli97 = 2 Then
            cli97 = 1
            Button97.BackColor = Color.Gold
            Button96.BackColor = Color.Transparent
            Button95.BackColor = Color.Transparent
        ElseIf cli97 = 3 Then
            cli97 = 1
            Button97.BackColor = Color.Gold
            Button96.BackColor = Color.Transparent
            Button95.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Second position of the 97/96/95 group: records 2 and leaves Button96 as the only gold
    ''' button.
    ''' </summary>
    Private Sub Button96_Click(sender As Object, e As EventArgs) Handles Button96.Click

        If cli97 = 1 Then
            cli97 = 2
            Button97.BackColor = Color.Transparent
            Button96.BackColor = Color.Gold
            Button95.BackColor = Color.Transparent

        ElseIf cli97 = 2 Then
            cli97 = 2
            Button97.BackColor = Color.Transparent
            Button96.BackColor = Color.Gold
            Button95.BackColor = Color.Transparent
        ElseIf cli97 = 3 Then
            cli97 = 2
            Button97.BackColor = Color.Transparent
            Button96.BackColor = Color.Gold
            Button95.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Third position of the 97/96/95 group. From cli97 = 2, Button96 clears, Button95 turns gold,
    ''' and the field becomes 3.
    ''' </summary>
    Private Sub Button95_Click(sender As Object, e As EventArgs) Handles Button95.Click

        If cli97 = 1 Then
            cli97 = 3
            Button97.BackColor = Color.Transparent
            Button96.BackColor = Color.Transparent
            Button95.BackColor = Color.Gold
        ElseIf cli97 = 2 Then
            cli97 = 3
            Button97.BackColor = Color.Transparent
            Button96.BackColor = Color.Transparent
            Button95.BackColor = Color.Gold
        ElseIf cli97 = 3 Then
            cli97 = 3
            Button97.BackColor = Color.Transparent
            Button96.BackColor = Color.Transparent
            Button95.BackColor = Color.Gold
        End If

    End Sub

    ''' <summary>
    ''' Forwards the tab item's click to ToolStripButton13_Click with the same sender and event
    ''' arguments, so both controls run one body of code. That handler receives the tab item, not
    ''' the toolstrip button, as its sender.
    ''' </summary>
    Private Sub tabItem2_Click(sender As Object, e As EventArgs) Handles tabItem2.Click
        ToolStripButton13_Click(sender, e)
    End Sub

End Class
