' Pages through and deletes rows of table drarador014 whose taa02 equals the fixed text in l105,
' and runs ten three-button selectors. Navigation handlers work out a target number from
' ToolStripTextBox2, or from the last row of a fresh query, and pass it to lode_t. Deletion asks
' for confirmation, removes the row keyed by bba through delet_record4, and steps back one entry
' only when delet_record4_ok reports success. Each selector keeps its choice (1, 2 or 3) in one
' shared variable such as cli70 and paints the chosen button Gold. The query fields strSQL14,
' data_adapter14, data_set14, kk14 and data_row14 are shared, and every query overwrites them.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports System.Net.Mail
Imports System.Management
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Result of the most recent delet_record4 call. It is cleared at the start of each call and
    ''' set only after ExecuteNonQuery returns without an exception, so a failure in Open or in the
    ''' delete itself leaves it False.
    ''' </summary>
    Private delet_record4_ok As Boolean

    ''' <summary>
    ''' Jumps to entry number 1. This is a fixed number, not the lowest taa01 found in the table.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        lode_t(1)
    End Sub

    ''' <summary>
    ''' Steps back one from the number typed in ToolStripTextBox2. Val reads leading digits and
    ''' gives 0 for empty text, so a blank box passes -1 and a box showing 1 passes 0. No lower
    ''' bound is checked before lode_t is called.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        lode_t(Val(ToolStripTextBox2.Text.Trim) - 1)
    End Sub
    ''' <summary>
    ''' Steps forward one entry only while a higher number exists. It re-reads all taa02 = l105 rows
    ''' ordered by taa01, takes taa01 of the last row as the upper limit g, and calls lode_t only
    ''' when g is at least the current number plus one.
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        Try
            Dim g As Integer
            Dim l105 As String
            l105 = "سند"
            ' The rows are queried again on each click, so the limit reflects rows added or
            ' deleted since the previous query. The constant in l105 is the only value joined into
            ' the SQL text.
            strSQL14 = "select * from drarador014 where taa02= '" & l105 & "' order by taa01"
            data_adapter14 = New SqlDataAdapter(strSQL14, CSUD)
            data_set14 = New DataSet()
            data_adapter14.Fill(data_set14)
            ' kk14 is the index of the last row, or -1 when no row matches, so the block below is
            ' skipped on an empty result.
            kk14 = data_set14.Tables(0).Rows.Count - 1
            If kk14 >= 0 Then
                data_row14 = data_set14.Tables(0).Rows(kk14)
                ' Because the rows are sorted by taa01, the last row holds the value that sorts
                ' highest. When the query returns nothing, g keeps its default of 0, so the test
                ' below fails for any non-negative box value and nothing loads.
                g = Val(data_row14("taa01"))
            End If
            ' Example: the last taa01 is 7 and the box shows 5, so 7 >= 6 is true and entry 6
            ' loads. With the box at 7 the test becomes 7 >= 8, which is false, and the form stays
            ' where it is.
            If g >= Val(ToolStripTextBox2.Text.Trim) + 1 Then
                lode_t(Val(ToolStripTextBox2.Text.Trim) + 1)
            End If
        Catch ex As Exception
            ' Errors from the query, from the conversion or from lode_t end here as a message box
            ' and are not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + vbOKOnly, "DorroRio - A2671")
        End Try
    End Sub


    ''' <summary>
    ''' Jumps to the last entry. It runs the same query as the forward button, then passes taa01 of
    ''' the final row to lode_t without comparing it to the current number.
    ''' </summary>
    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        Try
            Dim g As Integer
            Dim l105 As String
            l105 = "سند"
            strSQL14 = "select * from drarador014 where taa02= '" & l105 & "' order by taa01"
            data_adapter14 = New SqlDataAdapter(strSQL14, CSUD)
            data_set14 = New DataSet()
            data_adapter14.Fill(data_set14)
            ' As in the forward handler, kk14 is -1 on an empty result, and g then keeps its
            ' default of 0.
            kk14 = data_set14.Tables(0).Rows.Count - 1
            If kk14 >= 0 Then
                data_row14 = data_set14.Tables(0).Rows(kk14)
                g = Val(data_row14("taa01"))

            End If
            ' With no matching rows this call receives 0, so lode_t decides what an empty table
            ' shows.
            lode_t(g)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + vbOKOnly, "DorroRio - A2672")
        End Try
    End Sub
    ''' <summary>
    ''' Enter (character code 13) loads the number typed in the box. Other keys are processed
    ''' normally, because e.Handled is never set.
    ''' </summary>
    Private Sub ToolStripTextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox2.KeyPress
        If Asc(e.KeyChar) = 13 Then
            lode_t(Val(ToolStripTextBox2.Text.Trim))
        End If
    End Sub
    ''' <summary>
    ''' Leaving the box also loads the typed number. Pressing Enter and then moving focus away
    ''' therefore calls lode_t twice with the same value.
    ''' </summary>
    Private Sub ToolStripTextBox2_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox2.Leave
        lode_t(Val(ToolStripTextBox2.Text.Trim))
    End Sub
    ''' <summary>
    ''' Deletes the current template after an OK/Cancel prompt. Only DialogResult.OK goes on;
    ''' Cancel, or closing the prompt, skips the delete.
    ''' </summary>
    Private Sub ToolStripButton15_Click(sender As Object, e As EventArgs) Handles ToolStripButton15.Click
        Try
            Dim k As String
            Dim l105 As String
            l105 = "سند"
            If MessageBox.Show("هل تريد حذف القالب بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
                ' bba supplies the taa01 key of the row to remove. The taa02 condition is fixed to
                ' l105, so only rows of that kind can match.
                k = bba
                delet_record4("drarador014", "taa01", k, "taa02", l105)
                ' delet_record4 shows its own errors and does not rethrow them. This success
                ' message appears only when delet_record4_ok reports that the delete ran.
                If delet_record4_ok Then
                    MsgBox("تم حذف القالب بنجاح", MsgBoxStyle.Information + vbMsgBoxRight + vbOKOnly, "تنبيه")
                    ' After a successful delete, the previous-button handler is reused with the
                    ' same sender and e. It steps back one from the number still shown in
                    ' ToolStripTextBox2.
                    ToolStripButton5_Click(sender, e)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + vbOKOnly, "DorroRio - A2675")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes rows of table_name where column t1 equals t2 and column t3 equals t4. The table and
    ''' column names are joined into the SQL text, so callers must pass real identifiers. The two
    ''' values go in as parameters. Every row that matches both conditions is removed; zero matches
    ''' is not an error.
    ''' </summary>
    Sub delet_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        delet_record4_ok = False
        ' oCmd is used here only to hold a new connection built from CSUD. oCmd1 shares that
        ' connection and runs the delete.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sSQL As String = "delete from " & table_name & " where " & t1 & " = @t2 and " & t3 & " = @t4"
        Dim oCmd1 As New SqlCommand(sSQL, oCmd.Connection)
        ' If(t2, String.Empty) turns Nothing into an empty string. AddWithValue infers the
        ' parameter type from the .NET String, so both values are sent as string parameters.
        oCmd1.Parameters.AddWithValue("@t2", If(t2, String.Empty))
        oCmd1.Parameters.AddWithValue("@t4", If(t4, String.Empty))
        Try
            ' Opening inside Try means a connection failure is reported by the same message box as
            ' a failed delete, and the flag stays False.
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
            ' Reached only when ExecuteNonQuery returns. The affected-row count is ignored, so a
            ' delete that removes no rows still sets the flag True.
            delet_record4_ok = True
        Catch ex As Exception
            ' The error is shown and swallowed here. Callers read delet_record4_ok to tell
            ' whether the delete ran.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + vbOKOnly, "DorroRio - A2676")
        Finally
            ' Runs on both the success and failure paths, so the connection created for this call
            ' is closed even after an error.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Button70, Button69 and Button68 form one selector whose choice is stored in cli70 as 1, 2 or
    ''' 3 in that order. Each handler tests cli70 against 1, 2 and 3 and does the same work in each
    ''' branch, so the net effect is to set the clicked option. If cli70 holds any other value, such
    ''' as 0, the click changes neither cli70 nor any color.
    ''' </summary>
    Private Sub Button70_Click(sender As Object, e As EventArgs) Handles Button70.Click
        If cli70 = 1 Then
            cli70 = 1
            Button70.BackColor = Color.Gold
            Button69.BackColor = Color.Transparent
            Button68.BackColor = Color.Transparent
        ElseIf cli70 = 2 Then
            cli70 = 1
            Button70.BackColor = Color.Gold
            Button69.BackColor = Color.Transparent
            Button68.BackColor = Color.Transparent
        ElseIf cli70 = 3 Then
            cli70 = 1
            Button70.BackColor = Color.Gold
            Button69.BackColor = Color.Transparent
            Button68.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Selects option 2 of the cli70 group. Example: with cli70 = 3, the third branch runs, cli70
    ''' becomes 2, and the Gold highlight moves from Button68 to Button69.
    ''' </summary>
    Private Sub Button69_Click(sender As Object, e As EventArgs) Handles Button69.Click
        If cli70 = 1 Then
            cli70 = 2
            Button70.BackColor = Color.Transparent
            Button69.BackColor = Color.Gold
            Button68.BackColor = Color.Transparent
        ElseIf cli70 = 2 Then
            cli70 = 2
            Button70.BackColor = Color.Transparent
            Button69.BackColor = Color.Gold
            Button68.BackColor = Color.Transparent
        ElseIf cli70 = 3 Then
            cli70 = 2
            Button70.BackColor = Color.Transparent
            Button69.BackColor = Color.Gold
            Button68.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 3 of the cli70 group, shown by Button68. If cli70 is already 3, the click
    ''' only repaints the same colors.
    ''' </summary>
    Private Sub Button68_Click(sender As Object, e As EventArgs) Handles Button68.Click
        If cli70 = 1 Then
            cli70 = 3
            Button70.BackColor = Color.Transparent
            Button69.BackColor = Color.Transparent
            Button68.BackColor = Color.Gold
        ElseIf cli70 = 2 Then
            cli70 = 3
            Button70.BackColor = Color.Transparent
            Button69.BackColor = Color.Transparent
            Button68.BackColor = Color.Gold
        ElseIf cli70 = 3 Then
            cli70 = 3
            Button70.BackColor = Color.Transparent
            Button69.BackColor = Color.Transparent
            Button68.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Same selector pattern for Button61, Button60 and Button59 over cli61; this handler picks
    ''' option 1. As in the other groups, a cli61 outside 1 to 3 makes the click do nothing.
    ''' </summary>
    Private Sub Button61_Click(sender As Object, e As EventArgs) Handles Button61.Click
        If cli61 = 1 Then
            cli61 = 1
            Button61.BackColor = Color.Gold
            Button60.BackColor = Color.Transparent
            Button59.BackColor = Color.Transparent
        ElseIf cli61 = 2 Then
            cli61 = 1
            Button61.BackColor = Color.Gold
            Button60.BackColor = Color.Transparent
            Button59.BackColor = Color.Transparent
        ElseIf cli61 = 3 Then
            cli61 = 1
            Button61.BackColor = Color.Gold
            Button60.BackColor = Color.Transparent
            Button59.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 2 of the cli61 group and paints Button60 Gold.
    ''' </summary>
    Private Sub Button60_Click(sender As Object, e As EventArgs) Handles Button60.Click
        If cli61 = 1 Then
            cli61 = 2
            Button61.BackColor = Color.Transparent
            Button60.BackColor = Color.Gold
            Button59.BackColor = Color.Transparent
        ElseIf cli61 = 2 Then
            cli61 = 2
            Button61.BackColor = Color.Transparent
            Button60.BackColor = Color.Gold
            Button59.BackColor = Color.Transparent
        ElseIf cli61 = 3 Then
            cli61 = 2
            Button61.BackColor = Color.Transparent
            Button60.BackColor = Color.Gold
            Button59.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 3 of the cli61 group and paints Button59 Gold. Whatever the previous choice
    ''' among 1, 2 and 3, cli61 ends at 3.
    ''' </summary>
    Private Sub Button59_Click(sender As Object, e As EventArgs) Handles Button59.Click
        If cli61 = 1 Then
            cli61 = 3
            Button61.BackColor = Color.Transparent
            Button60.BackColor = Color.Transparent
            Button59.BackColor = Color.Gold
        ElseIf cli61 = 2 Then
            cli61 = 3
            Button61.BackColor = Color.Transparent
            Button60.BackColor = Color.Transparent
            Button59.BackColor = Color.Gold
        ElseIf cli61 = 3 Then
            cli61 = 3
            Button61.BackColor = Color.Transparent
            Button60.BackColor = Color.Transparent
            Button59.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selector over cli64 with Button64, Button63 and Button62 as options 1, 2 and 3; this handler
    ''' picks option 1.
    ''' </summary>
    Private Sub Button64_Click(sender As Object, e As EventArgs) Handles Button64.Click
        If cli64 = 1 Then
            cli64 = 1
            Button64.BackColor = Color.Gold
            Button63.BackColor = Color.Transparent
            Button62.BackColor = Color.Transparent
        ElseIf cli64 = 2 Then
            cli64 = 1
            Button64.BackColor = Color.Gold
            Button63.BackColor = Color.Transparent
            Button62.BackColor = Color.Transparent
        ElseIf cli64 = 3 Then
            cli64 = 1
            Button64.BackColor = Color.Gold
            Button63.BackColor = Color.Transparent
            Button62.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 2 of the cli64 group and paints Button63 Gold.
    ''' </summary>
    Private Sub Button63_Click(sender As Object, e As EventArgs) Handles Button63.Click
        If cli64 = 1 Then
            cli64 = 2
            Button64.BackColor = Color.Transparent
            Button63.BackColor = Color.Gold
            Button62.BackColor = Color.Transparent
        ElseIf cli64 = 2 Then
            cli64 = 2
            Button64.BackColor = Color.Transparent
            Button63.BackColor = Color.Gold
            Button62.BackColor = Color.Transparent
        ElseIf cli64 = 3 Then
            cli64 = 2
            Button64.BackColor = Color.Transparent
            Button63.BackColor = Color.Gold
            Button62.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 3 of the cli64 group. Each of the three branches sets cli64 to 3 and paints
    ''' Button62 Gold.
    ''' </summary>
    Private Sub Button62_Click(sender As Object, e As EventArgs) Handles Button62.Click
        If cli64 = 1 Then
            cli64 = 3
            Button64.BackColor = Color.Transparent
            Button63.BackColor = Color.Transparent
            Button62.BackColor = Color.Gold
        ElseIf cli64 = 2 Then
            cli64 = 3
            Button63.BackColor = Color.Transparent
            Button63.BackColor = Color.Transparent
            Button62.BackColor = Color.Gold
        ElseIf cli64 = 3 Then
            cli64 = 3
            Button63.BackColor = Color.Transparent
            Button63.BackColor = Color.Transparent
            Button62.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selector over cli76 with Button76, Button75 and Button74 as options 1, 2 and 3; this handler
    ''' picks option 1. cli76 must already hold 1, 2 or 3 for the click to take effect.
    ''' </summary>
    Private Sub Button76_Click(sender As Object, e As EventArgs) Handles Button76.Click
        If cli76 = 1 Then
            cli76 = 1
            Button76.BackColor = Color.Gold
            Button75.BackColor = Color.Transparent
            Button74.BackColor = Color.Transparent
        ElseIf cli76 = 2 Then
            cli76 = 1
            Button76.BackColor = Color.Gold
            Button75.BackColor = Color.Transparent
            Button74.BackColor = Color.Transparent
        ElseIf cli76 = 3 Then
            cli76 = 1
            Button76.BackColor = Color.Gold
            Button75.BackColor = Color.Transparent
            Button74.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 2 of the cli76 group and paints Button75 Gold.
    ''' </summary>
    Private Sub Button75_Click(sender As Object, e As EventArgs) Handles Button75.Click
        If cli76 = 1 Then
            cli76 = 2
            Button76.BackColor = Color.Transparent
            Button75.BackColor = Color.Gold
            Button74.BackColor = Color.Transparent
        ElseIf cli76 = 2 Then
            cli76 = 2
            Button76.BackColor = Color.Transparent
            Button75.BackColor = Color.Gold
            Button74.BackColor = Color.Transparent
        ElseIf cli76 = 3 Then
            cli76 = 2
            Button76.BackColor = Color.Transparent
            Button75.BackColor = Color.Gold
            Button74.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 3 of the cli76 group and paints Button74 Gold.
    ''' </summary>
    Private Sub Button74_Click(sender As Object, e As EventArgs) Handles Button74.Click
        If cli76 = 1 Then
            cli76 = 3
            Button76.BackColor = Color.Transparent
            Button75.BackColor = Color.Transparent
            Button74.BackColor = Color.Gold
        ElseIf cli76 = 2 Then
            cli76 = 3
            Button76.BackColor = Color.Transparent
            Button75.BackColor = Color.Transparent
            Button74.BackColor = Color.Gold
        ElseIf cli76 = 3 Then
            cli76 = 3
            Button76.BackColor = Color.Transparent
            Button75.BackColor = Color.Transparent
            Button74.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selector over cli73 with Button73, Button72 and Button71 as options 1, 2 and 3; this handler
    ''' picks option 1. A cli73 outside that range leaves everything unchanged.
    ''' </summary>
    Private Sub Button73_Click(sender As Object, e As EventArgs) Handles Button73.Click
        If cli73 = 1 Then
            cli73 = 1
            Button73.BackColor = Color.Gold
            Button72.BackColor = Color.Transparent
            Button71.BackColor = Color.Transparent
        ElseIf cli73 = 2 Then
            cli73 = 1
            Button73.BackColor = Color.Gold
            Button72.BackColor = Color.Transparent
            Button71.BackColor = Color.Transparent
        ElseIf cli73 = 3 Then
            cli73 = 1
            Button73.BackColor = Color.Gold
            Button72.BackColor = Color.Transparent
            Button71.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 2 of the cli73 group and paints Button72 Gold.
    ''' </summary>
    Private Sub Button72_Click(sender As Object, e As EventArgs) Handles Button72.Click
        If cli73 = 1 Then
            cli73 = 2
            Button73.BackColor = Color.Transparent
            Button72.BackColor = Color.Gold
            Button71.BackColor = Color.Transparent
        ElseIf cli73 = 2 Then
            cli73 = 2
            Button73.BackColor = Color.Transparent
            Button72.BackColor = Color.Gold
            Button71.BackColor = Color.Transparent
        ElseIf cli73 = 3 Then
            cli73 = 2
            Button73.BackColor = Color.Transparent
            Button72.BackColor = Color.Gold
            Button71.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 3 of the cli73 group and paints Button71 Gold.
    ''' </summary>
    Private Sub Button71_Click(sender As Object, e As EventArgs) Handles Button71.Click
        If cli73 = 1 Then
            cli73 = 3
            Button73.BackColor = Color.Transparent
            Button72.BackColor = Color.Transparent
            Button71.BackColor = Color.Gold
        ElseIf cli73 = 2 Then
            cli73 = 3
            Button73.BackColor = Color.Transparent
            Button72.BackColor = Color.Transparent
            Button71.BackColor = Color.Gold
        ElseIf cli73 = 3 Then
            cli73 = 3
            Button73.BackColor = Color.Transparent
            Button72.BackColor = Color.Transparent
            Button71.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selector over cli67 with Button67, Button66 and Button65 as options 1, 2 and 3; this handler
    ''' picks option 1.
    ''' </summary>
    Private Sub Button67_Click(sender As Object, e As EventArgs) Handles Button67.Click
        If cli67 = 1 Then
            cli67 = 1
            Button67.BackColor = Color.Gold
            Button66.BackColor = Color.Transparent
            Button65.BackColor = Color.Transparent
        ElseIf cli67 = 2 Then
            cli67 = 1
            Button67.BackColor = Color.Gold
            Button66.BackColor = Color.Transparent
            Button65.BackColor = Color.Transparent
        ElseIf cli67 = 3 Then
            cli67 = 1
            Button67.BackColor = Color.Gold
            Button66.BackColor = Color.Transparent
            Button65.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 2 of the cli67 group and paints Button66 Gold.
    ''' </summary>
    Private Sub Button66_Click(sender As Object, e As EventArgs) Handles Button66.Click
        If cli67 = 1 Then
            cli67 = 2
            Button67.BackColor = Color.Transparent
            Button66.BackColor = Color.Gold
            Button65.BackColor = Color.Transparent
        ElseIf cli67 = 2 Then
            cli67 = 2
            Button67.BackColor = Color.Transparent
            Button66.BackColor = Color.Gold
            Button65.BackColor = Color.Transparent
        ElseIf cli67 = 3 Then
            cli67 = 2
            Button67.BackColor = Color.Transparent
            Button66.BackColor = Color.Gold
            Button65.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 3 of the cli67 group and paints Button65 Gold.
    ''' </summary>
    Private Sub Button65_Click(sender As Object, e As EventArgs) Handles Button65.Click
        If cli67 = 1 Then
            cli67 = 3
            Button67.BackColor = Color.Transparent
            Button66.BackColor = Color.Transparent
            Button65.BackColor = Color.Gold
        ElseIf cli67 = 2 Then
            cli67 = 3
            Button67.BackColor = Color.Transparent
            Button66.BackColor = Color.Transparent
            Button65.BackColor = Color.Gold
        ElseIf cli67 = 3 Then
            cli67 = 3
            Button67.BackColor = Color.Transparent
            Button66.BackColor = Color.Transparent
            Button65.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selector over cli319 with Button319, Button318 and Button317 as options 1, 2 and 3; this
    ''' handler picks option 1. As elsewhere, it acts only when cli319 already holds 1, 2 or 3.
    ''' </summary>
    Private Sub Button319_Click(sender As Object, e As EventArgs) Handles Button319.Click
        If cli319 = 1 Then
            cli319 = 1
            Button319.BackColor = Color.Gold
            Button318.BackColor = Color.Transparent
            Button317.BackColor = Color.Transparent
        ElseIf cli319 = 2 Then
            cli319 = 1
            Button319.BackColor = Color.Gold
            Button318.BackColor = Color.Transparent
            Button317.BackColor = Color.Transparent
        ElseIf cli319 = 3 Then
            cli319 = 1
            Button319.BackColor = Color.Gold
            Button318.BackColor = Color.Transparent
            Button317.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 2 of the cli319 group and paints Button318 Gold.
    ''' </summary>
    Private Sub Button318_Click(sender As Object, e As EventArgs) Handles Button318.Click
        If cli319 = 1 Then
            cli319 = 2
            Button319.BackColor = Color.Transparent
            Button318.BackColor = Color.Gold
            Button317.BackColor = Color.Transparent
        ElseIf cli319 = 2 Then
            cli319 = 2
            Button319.BackColor = Color.Transparent
            Button318.BackColor = Color.Gold
            Button317.BackColor = Color.Transparent
        ElseIf cli319 = 3 Then
            cli319 = 2
            Button319.BackColor = Color.Transparent
            Button318.BackColor = Color.Gold
            Button317.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 3 of the cli319 group and paints Button317 Gold.
    ''' </summary>
    Private Sub Button317_Click(sender As Object, e As EventArgs) Handles Button317.Click
        If cli319 = 1 Then
            cli319 = 3
            Button319.BackColor = Color.Transparent
            Button318.BackColor = Color.Transparent
            Button317.BackColor = Color.Gold
        ElseIf cli319 = 2 Then
            cli319 = 3
            Button319.BackColor = Color.Transparent
            Button318.BackColor = Color.Transparent
            Button317.BackColor = Color.Gold
        ElseIf cli319 = 3 Then
            cli319 = 3
            Button319.BackColor = Color.Transparent
            Button318.BackColor = Color.Transparent
            Button317.BackColor = Color.Gold
        End If
    End Sub

 
    ''' <summary>
    ''' Selector over cli94 with Button94, Button93 and Button92 as options 1, 2 and 3; this handler
    ''' picks option 1.
    ''' </summary>
    Private Sub Button94_Click(sender As Object, e As EventArgs) Handles Button94.Click
        If cli94 = 1 Then
            cli94 = 1
            Button94.BackColor = Color.Gold
            Button93.BackColor = Color.Transparent
            Button92.BackColor = Color.Transparent
        ElseIf cli94 = 2 Then
            cli94 = 1
            Button94.BackColor = Color.Gold
            Button93.BackColor = Color.Transparent
            Button92.BackColor = Color.Transparent
        ElseIf cli94 = 3 Then
            cli94 = 1
            Button94.BackColor = Color.Gold
            Button93.BackColor = Color.Transparent
            Button92.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Selects option 2 of the cli94 group and paints Button93 Gold.
    ''' </summary>
    Private Sub Button93_Click(sender As Object, e As EventArgs) Handles Button93.Click
        If cli94 = 1 Then
            cli94 = 2
            Button94.BackColor = Color.Transparent
            Button93.BackColor = Color.Gold
            Button92.BackColor = Color.Transparent
        ElseIf cli94 = 2 Then
            cli94 = 2
            Button94.BackColor = Color.Transparent
            Button93.BackColor = Color.Gold
            Button92.BackColor = Color.Transparent
        ElseIf cli94 = 3 Then
            cli94 = 2
            Button94.BackColor = Color.Transparent
            Button93.BackColor = Color.Gold
            Button92.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 3 of the cli94 group and paints Button92 Gold.
    ''' </summary>
    Private Sub Button92_Click(sender As Object, e As EventArgs) Handles Button92.Click
        If cli94 = 1 Then
            cli94 = 3
            Button94.BackColor = Color.Transparent
            Button93.BackColor = Color.Transparent
            Button92.BackColor = Color.Gold
        ElseIf cli94 = 2 Then
            cli94 = 3
            Button94.BackColor = Color.Transparent
            Button93.BackColor = Color.Transparent
            Button92.BackColor = Color.Gold
        ElseIf cli94 = 3 Then
            cli94 = 3
            Button94.BackColor = Color.Transparent
            Button93.BackColor = Color.Transparent
            Button92.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selector over cli91 with Button91, Button90 and Button89 as options 1, 2 and 3; this handler
    ''' picks option 1.
    ''' </summary>
    Private Sub Button91_Click(sender As Object, e As EventArgs) Handles Button91.Click
        If cli91 = 1 Then
            cli91 = 1
            Button91.BackColor = Color.Gold
            Button90.BackColor = Color.Transparent
            Button89.BackColor = Color.Transparent
        ElseIf cli91 = 2 Then
            cli91 = 1
            Button91.BackColor = Color.Gold
            Button90.BackColor = Color.Transparent
            Button89.BackColor = Color.Transparent
        ElseIf cli91 = 3 Then
            cli91 = 1
            Button91.BackColor = Color.Gold
            Button90.BackColor = Color.Transparent
            Button89.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 2 of the cli91 group and paints Button90 Gold.
    ''' </summary>
    Private Sub Button90_Click(sender As Object, e As EventArgs) Handles Button90.Click
        If cli91 = 1 Then
            cli91 = 2
            Button91.BackColor = Color.Transparent
            Button90.BackColor = Color.Gold
            Button89.BackColor = Color.Transparent
        ElseIf cli91 = 2 Then
            cli91 = 2
            Button91.BackColor = Color.Transparent
            Button90.BackColor = Color.Gold
            Button89.BackColor = Color.Transparent
        ElseIf cli91 = 3 Then
            cli91 = 2
            Button91.BackColor = Color.Transparent
            Button90.BackColor = Color.Gold
            Button89.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 3 of the cli91 group and paints Button89 Gold.
    ''' </summary>
    Private Sub Button89_Click(sender As Object, e As EventArgs) Handles Button89.Click
        If cli91 = 1 Then
            cli91 = 3
            Button91.BackColor = Color.Transparent
            Button90.BackColor = Color.Transparent
            Button89.BackColor = Color.Gold
        ElseIf cli91 = 2 Then
            cli91 = 3
            Button91.BackColor = Color.Transparent
            Button90.BackColor = Color.Transparent
            Button89.BackColor = Color.Gold
        ElseIf cli91 = 3 Then
            cli91 = 3
            Button91.BackColor = Color.Transparent
            Button90.BackColor = Color.Transparent
            Button89.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selector over cli88 with Button88, Button87 and Button86 as options 1, 2 and 3; this handler
    ''' picks option 1. A value outside 1 to 3 makes the click do nothing.
    ''' </summary>
    Private Sub Button88_Click(sender As Object, e As EventArgs) Handles Button88.Click
        If cli88 = 1 Then
            cli88 = 1
            Button88.BackColor = Color.Gold
            Button87.BackColor = Color.Transparent
            Button86.BackColor = Color.Transparent
        ElseIf cli88 = 2 Then
            cli88 = 1
            Button88.BackColor = Color.Gold
            Button87.BackColor = Color.Transparent
            Button86.BackColor = Color.Transparent
        ElseIf cli88 = 3 Then
            cli88 = 1
            Button88.BackColor = Color.Gold
            Button87.BackColor = Color.Transparent
            Button86.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 2 of the cli88 group and paints Button87 Gold.
    ''' </summary>
    Private Sub Button87_Click(sender As Object, e As EventArgs) Handles Button87.Click
        If cli88 = 1 Then
            cli88 = 2
            Button88.BackColor = Color.Transparent
            Button87.BackColor = Color.Gold
            Button86.BackColor = Color.Transparent
        ElseIf cli88 = 2 Then
            cli88 = 2
            Button88.BackColor = Color.Transparent
            Button87.BackColor = Color.Gold
            Button86.BackColor = Color.Transparent
        ElseIf cli88 = 3 Then
            cli88 = 2
            Button88.BackColor = Color.Transparent
            Button87.BackColor = Color.Gold
            Button86.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects option 3 of the cli88 group and paints Button86 Gold. Repeated clicks leave cli88 at
    ''' 3 and only repaint.
    ''' </summary>
    Private Sub Button86_Click(sender As Object, e As EventArgs) Handles Button86.Click
        If cli88 = 1 Then
            cli88 = 3
            Button88.BackColor = Color.Transparent
            Button87.BackColor = Color.Transparent
            Button86.BackColor = Color.Gold
        ElseIf cli88 = 2 Then
            cli88 = 3
            Button88.BackColor = Color.Transparent
            Button87.BackColor = Color.Transparent
            Button86.BackColor = Color.Gold
        ElseIf cli88 = 3 Then
            cli88 = 3
            Button88.BackColor = Color.Transparent
            Button87.BackColor = Color.Transparent
            Button86.BackColor = Color.Gold
        End If
    End Sub

End Class
