' Starts a fresh sales invoice on this form and keeps the QR data fields in sync with the invoice
' labels and boxes. Label35_Click (also reached from ToolStripMenuItem6) asks before discarding an
' unsaved invoice. It then sends a greeting to serial devices on COM2 to COM6, takes a new bill
' number, and resets every field and the item grid. Finally it clears qr001–qr005 and rebuilds the
' QR through qr01 or qr02. Other handlers copy single values into the qr fields, set the currency
' rate, and add items typed into TextBox1.
Imports System.Data.SqlClient
Imports System.IO.Ports
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    Private Sub Label35_Click(sender As Object, e As EventArgs) Handles Label35.Click
        Try

            ' The prompt appears only while cr11 is 0 or more and the invoice state is still "N".
            ' close_lan picks the wording: 1 or 3 gives Arabic and 2 gives English. Any other
            ' value skips the prompt and resets at once. Because `And` does not short-circuit,
            ' both conditions are always evaluated.
            If cr11 >= 0 And Stattt = "N" Then
                My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                If close_lan = "1" Or close_lan = "3" Then
                    ' Any answer other than OK leaves the current invoice untouched.
                    If MessageBox.Show("لم تقم بحفظ الفاتورة الحالية هل تريد الغائها وفتح فاتورة جديدة بالتاكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                        Exit Sub
                    End If
                ElseIf close_lan = "2" Then
                    If MessageBox.Show("You have not saved the current invoice Do you want to cancel it and open a new invoice for sure?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                        Exit Sub
                    End If
                End If
            End If

            ' Each port has its own Try with an empty Catch, so a missing or busy port is skipped
            ' silently and the remaining ports are still tried. Each device gets character 12
            ' (form feed) followed by the greeting line.
            Try
                Using SerialPort1 As New System.IO.Ports.SerialPort("COM2", 9600, Parity.None, 8, StopBits.One)
                SerialPort1.Open()

                SerialPort1.Write(Convert.ToString(Chr(12)))
                SerialPort1.WriteLine("Welocme Customer")
                SerialPort1.Dispose()
                SerialPort1.Close()
                End Using

            Catch ex As Exception
            End Try



            Try
                Using SerialPort1 As New System.IO.Ports.SerialPort("COM3", 9600, Parity.None, 8, StopBits.One)
                SerialPort1.Open()

                SerialPort1.Write(Convert.ToString(Chr(12)))
                SerialPort1.WriteLine("Welocme Customer")
                SerialPort1.Dispose()
                SerialPort1.Close()
                End Using

            Catch ex As Exception
            End Try


            Try
                Using SerialPort1 As New System.IO.Ports.SerialPort("COM4", 9600, Parity.None, 8, StopBits.One)
                SerialPort1.Open()

                SerialPort1.Write(Convert.ToString(Chr(12)))
                SerialPort1.WriteLine("Welocme Customer")
                SerialPort1.Dispose()
                SerialPort1.Close()
                End Using

            Catch ex As Exception
            End Try


            Try
                Using SerialPort1 As New System.IO.Ports.SerialPort("COM5", 9600, Parity.None, 8, StopBits.One)
                SerialPort1.Open()

                SerialPort1.Write(Convert.ToString(Chr(12)))
                SerialPort1.WriteLine("Welocme Customer")
                SerialPort1.Dispose()
                SerialPort1.Close()
                End Using

            Catch ex As Exception
            End Try

            Try
                Using SerialPort1 As New System.IO.Ports.SerialPort("COM6", 9600, Parity.None, 8, StopBits.One)
                SerialPort1.Open()

                SerialPort1.Write(Convert.ToString(Chr(12)))
                SerialPort1.WriteLine("Welocme Customer")
                SerialPort1.Dispose()
                SerialPort1.Close()
                End Using

            Catch ex As Exception
            End Try

            My.Computer.Audio.Play(pp1 & "new.wav", AudioPlayMode.Background)



            branch_ar = ToolStripComboBox1.Text


            lod_branch_ar = ToolStripComboBox1.Text


            ' Get_number leaves its result in the shared new_number, so it must be read straight
            ' after the call.
            Call Get_number("bill2")
            now_number_bill67 = new_number

            ' Restoring "N" means the next click shows the unsaved-invoice prompt again whenever
            ' cr11 is 0 or more.
            Stattt = "N"

            TextBox4.Text = now_number_bill67
            ToolStripLabel3.Text = user_name
            ToolStripLabel9.Text = ""
            Label209.Text = comp_name
            TextBox10.Text = ""
            TextBox1.Text = ""
            Label23.Text = ""
            Label24.Text = ""
            Label2.Text = "0"
            Label42.Text = "0"
            lod_acc_vat = bas186

            DateTimePicker1.Value = Now


            Label25.Text = ""
            TextBox9.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            Label38.Text = ""
            Label39.Text = ""
            Label40.Text = ""

            ToolStripComboBox6.Text = bas162
            Label43.Text = ""

            ToolStripComboBox3.Text = ""
            Label18.Text = 0
            Label3.Text = 0
            Label17.Text = 0
            Label13.Text = 0
            ' drdr is set to 1 only around these assignments and reset to 0 afterwards, so any
            ' code reading drdr during the events they raise sees 1.
            drdr = 1
            TextBox5.Text = ""
            drdr = 0

            Label20.Text = 0
            drdr = 1
            TextBox2.Text = ""
            drdr = 0
            ToolStripLabel6.Text = 0

            SwitchButton1.Value = False
            Label32.Visible = False
            Label29.Visible = False
            boi = "n"
            ListView1.Visible = False
            ListView1.Items.Clear()
            DataGridView1.Rows.Clear()

            ' The grid is refilled with 600 empty rows, which are then coloured and numbered.
            DataGridView1.Rows.Add(600)
            Call Coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)

            drdr = 1
            TextBox1.Select()
            TextBox1.Focus()
            drdr = 0

            Label30.Text = Format(Now, "h:mm tt")
            TextBox22.Text = 0
            TextBox25.Text = 0
            TextBox27.Text = 0
            TextBox29.Text = 0
            Label91.Text = 0
            Label92.Text = 0
            Label93.Visible = False
            TextBox9.Text = ""
            TextBox24.Text = ""
            TextBox26.Text = ""
            SwitchButton2.Value = False


            ' A bas548 of 1 hides GroupPanel2 and 2 shows it in front. Any other value leaves its
            ' visibility as it was.
            If bas548 = 1 Then
                GroupPanel2.Visible = False

            ElseIf bas548 = 2 Then
                GroupPanel2.Visible = True
                GroupPanel2.BringToFront()

            End If
            Label34.Enabled = True

            ' All five QR parts are cleared before the rebuild. bas764 = "0" selects qr02 and any
            ' other value selects qr01, the same choice Label56_TextChanged makes.
            qr001 = ""
            qr002 = ""
            qr003 = ""
            qr004 = ""
            qr005 = ""


            If bas764 = "0" Then
                Call qr02()
            Else
                Call qr01()
            End If

        Catch ex As Exception
            ' Any failure during the reset shows the message and closes the whole form, not just
            ' this action.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3065")
            Me.Close()
        End Try
    End Sub


    ''' <summary>
    ''' A change to Label42 copies Label53's text, not Label42's, into qr005.
    ''' </summary>
    Private Sub Label42_TextChanged(sender As Object, e As EventArgs) Handles Label42.TextChanged
        qr005 = Label53.Text
    End Sub

    Private Sub Label56_TextChanged(sender As Object, e As EventArgs) Handles Label56.TextChanged

        ' While Form_Load67 is 1, changes to Label56 neither update qr004 nor rebuild the QR.
        ' Otherwise every change rebuilds it.
        If Form_Load67 = 1 Then Exit Sub
        qr004 = Label56.Text
        If bas764 = "0" Then
            Call qr02()
        Else
            Call qr01()
        End If

    End Sub
    ''' <summary>
    ''' qr003 changes only when the label is clicked. Setting Label30.Text in code, as the reset
    ''' does, does not update it.
    ''' </summary>
    Private Sub Label30_Click(sender As Object, e As EventArgs) Handles Label30.Click

        qr003 = Label30.Text.Trim
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged

        qr001 = TextBox4.Text.Trim
    End Sub
    ''' <summary>
    ''' Deletes every row of the named table through the CSQD connection, using a new command on the
    ''' shared oCmd. The table name is joined into the SQL text as given. Errors are shown, and the
    ''' connection is closed in Finally whether or not the delete succeeded.
    ''' </summary>
    Sub delet_record10(table_name As String)


        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)

        Dim deet10 As String = "delete from " & table_name

        Dim deet20 As New SqlCommand(deet10, oCmd.Connection)

        Try
            oCmd.Connection.Open()

            deet20.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1365")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        TextBox5.Select()
        TextBox5.Focus()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        Label35_Click(sender, e)
    End Sub

    ''' <summary>
    ''' A currency other than bas42 loads its rate from the currency table into TextBox3 and leaves
    ''' it editable. If several rows match, the last one wins. No match (kk = -1) or a blank rate
    ''' gives 1. The base currency bas42 always gets rate 1 with the box disabled.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged

        Try
            If ComboBox3.Text <> bas42 Then
                strSQL = "select * from currency where cname = @cname"
                data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@cname", ComboBox3.Text)
                data_set = New DataSet()
                data_adapter.Fill(data_set)
                kk = data_set.Tables(0).Rows.Count - 1
                If kk >= 0 Then
                    data_row = data_set.Tables(0).Rows(kk)
                    TextBox3.Text = data_row("cnumber")
                    If TextBox3.Text.Trim = "" Then
                        TextBox3.Text = 1
                    End If
                Else
                    TextBox3.Text = 1
                End If
                TextBox3.Enabled = True
            ElseIf ComboBox3.Text = bas42 Then
                TextBox3.Text = 1
                TextBox3.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3064")
        Finally
            ' The cursor is reset to the default here, even though this handler never changes it.
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' pluss_row is reset to -1 on every key press, even when the text is empty and the handler
    ''' exits at once.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Try
            pluss_row = -1
            If TextBox1.Text.Trim = "" Then
                Exit Sub
            End If

            ' Enter (13) adds the trimmed text as an item and Esc (27) discards it. Both then hide
            ' and clear the suggestion list, empty and refocus the box, and set kind_bt1 to 1.
            ' Other keys change nothing further.
            If e.KeyChar = Chr(13) Then

                Call Add_new_item(TextBox1.Text.Trim)
                ListView1.Items.Clear()
                ListView1.Visible = False
                TextBox1.Text = ""

                TextBox1.Select()
                TextBox1.Focus()

                kind_bt1 = 1
            ElseIf e.KeyChar = Chr(27) Then

                ListView1.Items.Clear()
                ListView1.Visible = False
                TextBox1.Text = ""

                TextBox1.Select()
                TextBox1.Focus()

                kind_bt1 = 1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3061")
        End Try
    End Sub


End Class
