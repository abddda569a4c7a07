' Handles events of a bill-entry form whose grid, text boxes, combo boxes and toolbar are driven
' by shared flags such as hoo, selw, close_lan, smony and sbar. The new-bill button resets the
' form for a fresh bill: it reloads lists, gets a new bill number and clears input fields. It then
' sets the payment-type layout and the customer-type text, clears the grid and gives focus to
' either the grid or TextBox2. Entering a grid cell calls refdata. Activation copies a pending
' value into TextBox2, and closing is refused while Panel3 is shown.
Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Any exception from refdata is dropped silently, so a failed refresh leaves the form as
        ' it was and raises no message.
        Try
            refdata()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form103_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' hoo works as a one-shot flag: uio is copied into TextBox2 once, and resetting hoo to 0
        ' stops later activations from overwriting what the user typed.
        If hoo = 1 Then
            TextBox2.Text = uio
            hoo = 0
        End If
    End Sub


    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            ' new_billl stays 1 only while this reset runs; the Finally block sets it back to 0
            ' even when a step throws.
            new_billl = 1
            ' ToolStripButton2 is enabled only when both flags are 1 and disabled only when both
            ' are 0; mixed values leave its current state unchanged.
            If usella = 0 And usellu = 0 Then
                ToolStripButton2.Enabled = False
            ElseIf usella = 1 And usellu = 1 Then
                ToolStripButton2.Enabled = True
            End If

            ToolStripButton4.Enabled = False
            ToolStripButton3.Enabled = False
            unit_2 = 1
            lode_far1()
            lod_c14()
            first = 0
            add_fa = 0
            pay_push = 0
            doun = 0
            hoo1 = 0
            ' get_number fills new_number, so it must run before new_number is copied into the
            ' bill number shown in ToolStripTextBox1.
            get_number("drarador36")
            now_number_bill = new_number
            now_orderz = "1000000"
            ToolStripTextBox1.Text = now_number_bill
            delet_record1("drarador028")
            TextBox2.Text = ""
            ListBox2.Visible = False
            Label29.Text = "0"
            lode_comb3()
            TextBox7.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = "30"
            lode_comb19()
            ComboBox19.Text = ""
            TextBox11.Text = ""
            TextBox13.Text = ""
            TextBox12.Text = ""
            TextBox14.Text = ""
            DomainUpDown1.Text = "1"
            ToolStripLabel3.Text = user_name
            lode_comb20()
            ComboBox20.Text = ""
            Label48.Text = "0"
            Label216.Text = "0"
            lode_comb2()
            lod_c4()
            lod_c12()
            ' close_lan "2" translates the stored payment type into English text. If selw matches
            ' none of the three values, ComboBox1 keeps its previous text for that setting.
            If close_lan = "1" Then
                ComboBox1.Text = selw
            ElseIf close_lan = "2" Then
                If selw = "نقدي" Then
                    ComboBox1.Text = "Cash"
                ElseIf selw = "آجل" Then
                    ComboBox1.Text = "Credit"
                ElseIf selw = "بطاقة" Then
                    ComboBox1.Text = "Card"
                End If
            ElseIf close_lan = "3" Then
                ComboBox1.Text = selw
            End If
            TextBox9.Text = ""

            ' In the card layout, ComboBox1 moves to x=131 with width 75, ending at 206. That is
            ' the same right edge as the full layout at x=3 with width 203, which frees room on
            ' the left for Label42 and TextBox9.
            If selw = "نقدي" Or selw = "Cash" Then
                Label42.Visible = False
                If close_lan = "1" Then
                    ComboBox1.Location = New Point(3, 161)
                    ComboBox1.Size = New Size(203, 27)
                ElseIf close_lan = "2" Then
                    ComboBox1.Location = New Point(827, 161)
                    ComboBox1.Size = New Size(203, 27)
                ElseIf close_lan = "3" Then
                    ComboBox1.Location = New Point(3, 161)
                    ComboBox1.Size = New Size(203, 27)
                End If
                ComboBox4.Visible = True
                ComboBox12.Visible = False
            ElseIf selw = "آجل" Or selw = "Credit" Then
                Label42.Visible = False
                ComboBox1.Location = New Point(3, 161)
                ComboBox1.Size = New Size(203, 27)
                ComboBox4.Visible = True
                ComboBox12.Visible = False
            ElseIf selw = "بطاقة" Or selw = "Card" Then
                Label42.Visible = True
                If close_lan = "1" Then
                    Label42.Text = "تفويض"
                    Label80.Text = "البطاقة"
                ElseIf close_lan = "2" Then
                    Label42.Text = "Authorization"
                    Label80.Text = "Card"
                ElseIf close_lan = "3" Then
                    Label42.Text = "تفويض"
                    Label80.Text = "البطاقة"
                End If
                ComboBox1.Location = New Point(131, 161)
                ComboBox1.Size = New Size(75, 27)
                ' TextBox9 is made visible only in the card branch; the cash and credit branches
                ' do not hide it here.
                TextBox9.Visible = True
                ComboBox4.Visible = False
                ComboBox12.Visible = True
            End If

            DateTimePicker1.Value = Now()
            DateTimePicker2.Value = Now
            ' Any smony value other than 0, 2, 3, 4 or 5 leaves ComboBox6 with its earlier text.
            If smony = 0 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "مستهلك"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Customer"

                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "مستهلك"
                End If
            ElseIf smony = 2 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "تصدير"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Export"

                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "تصدير"
                End If
            ElseIf smony = 3 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "موزع"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Distributor"

                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "موزع"
                End If
            ElseIf smony = 4 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "1/2جملة"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Half wholesale"

                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "1/2جملة"
                End If
            ElseIf smony = 5 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "جملة"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Wholesale"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "جملة"
                End If
            End If
            lode_comb()
            ComboBox7.Text = m_sel
            ComboBox8.Text = m_sdis_s
            TextBox6.Text = "0"
            Label22.Text = "0"
            TextBox17.Text = "0"
            ' The grid is cleared before acc_price runs, so the totals are computed for an empty
            ' bill.
            cler_datagrid()
            acc_price()
            has_jlsa = coos2
            ' Rows(0) requires the grid to keep at least one row after clearing. Without one, the
            ' lines below throw, and the Catch block shows the error message.
            If sbar = 1 Then

                DataGridView1.Select()
                DataGridView1.Focus()
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                DataGridView1.Rows(0).Cells(0).Selected = True
            ElseIf sbar = 0 Then

                TextBox2.Focus()
                ' TextBox2 was emptied above, so the caret lands at position 0.
                TextBox2.SelectionStart = TextBox2.Text.Length

            End If

            ToolStripLabel5.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripLabel6.Visible = False

            Panel2.Visible = False
            Label98.Text = ""
            Label99.Text = "0"
            Label102.Text = "0"
            TextBox16.Text = "0"
            depk = 0

            ttt11 = ""
            ttt12 = ""
            ToolStripButton12.Enabled = False
        Catch ex As Exception
            ' A failing step skips every step after it, so the form can be left partly reset when
            ' this message appears.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2404")

        Finally
            new_billl = 0
        End Try
    End Sub

    Private Sub Form130_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the close keeps the form open for as long as Panel3 is visible.
        If Panel3.Visible = True Then
            e.Cancel = True
        End If
    End Sub
End Class
