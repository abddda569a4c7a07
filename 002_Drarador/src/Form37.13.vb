' Resets the form to start a new bill and handles a few of its inputs. The reset can ask before
' dropping the current bill. It then writes a greeting to serial displays on COM2 to COM6, takes a
' fresh number from get_number, and clears the fields. It also sets the order-type caption from
' bas414 and close_lan, refills the grid with blank rows, and calls qr02 or qr01. The currency
' combo loads an exchange rate into TextBox3, and Enter in TextBox1 passes the typed text to
' add_new_item.
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar
Imports System.Runtime.InteropServices
Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    Private Sub Label35_Click(sender As Object, e As EventArgs) Handles Label35.Click
        Try

            ' The prompt shows only while Stattt is "N", which the reset itself sets once a new
            ' number is taken, and cr11 is zero or more. The message asks the user to confirm
            ' cancelling the current bill and opening a new one.
            If cr11 >= 0 And Stattt = "N" Then
                My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                Dim bb As Integer = MessageBox.Show("لم تقم بحفظ الفاتورة الحالية هل تريد الغائها وفتح فاتورة جديدة بالتاكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                ' Any answer other than OK leaves the sub before anything is cleared, so the
                ' current bill stays on screen.
                If bb <> vbOK Then
                    Exit Sub
                End If
            End If
            TabControl1.SelectedTab = TabItem2

            ' Each port gets its own Try with an empty Catch, so a missing or busy port is skipped
            ' and the other ports and the reset still run.
            Try

                Using COMPORT2 As New System.IO.Ports.SerialPort("COM2", 9600, System.IO.Ports.Parity.None, 8, System.IO.Ports.StopBits.One)
                COMPORT2.Open() ' Open the serial communications 6port.'
                COMPORT2.Write(Convert.ToString(ChrW(12))) ' Clear the display panel'
                COMPORT2.WriteLine("Welocme Customer")
                COMPORT2.Dispose()
                COMPORT2.Close()
                End Using
            Catch ex As Exception

            End Try
            Try

                Using COMPORT2 As New System.IO.Ports.SerialPort("COM3", 9600, System.IO.Ports.Parity.None, 8, System.IO.Ports.StopBits.One)
                COMPORT2.Open() ' Open the serial communications 6port.'
                COMPORT2.Write(Convert.ToString(ChrW(12))) ' Clear the display panel'
                COMPORT2.WriteLine("Welocme Customer")
                COMPORT2.Dispose()
                COMPORT2.Close()
                End Using
            Catch ex As Exception

            End Try

            Try


                Using COMPORT2 As New System.IO.Ports.SerialPort("COM4", 9600, System.IO.Ports.Parity.None, 8, System.IO.Ports.StopBits.One)
                COMPORT2.Open() ' Open the serial communications 6port.'
                COMPORT2.Write(Convert.ToString(ChrW(12))) ' Clear the display panel'
                COMPORT2.WriteLine("Welocme Customer")
                COMPORT2.Dispose()
                COMPORT2.Close()
                End Using
            Catch ex As Exception

            End Try
            Try

                Using COMPORT2 As New System.IO.Ports.SerialPort("COM5", 9600, System.IO.Ports.Parity.None, 8, System.IO.Ports.StopBits.One)
                COMPORT2.Open() ' Open the serial communications 6port.'
                COMPORT2.Write(Convert.ToString(ChrW(12))) ' Clear the display panel'
                COMPORT2.WriteLine("Welocme Customer")
                COMPORT2.Dispose()
                COMPORT2.Close()
                End Using
            Catch ex As Exception

            End Try
            Try

                Using COMPORT2 As New System.IO.Ports.SerialPort("COM6", 9600, System.IO.Ports.Parity.None, 8, System.IO.Ports.StopBits.One)
                COMPORT2.Open() ' Open the serial communications 6port.'
                COMPORT2.Write(Convert.ToString(ChrW(12))) ' Clear the display panel'
                COMPORT2.WriteLine("Welocme Customer")
                COMPORT2.Dispose()
                COMPORT2.Close()
                End Using
            Catch ex As Exception

            End Try


            My.Computer.Audio.Play(pp1 & "new.wav", AudioPlayMode.Background)
            branch_ar = ToolStripComboBox1.Text
            lod_branch_ar = ToolStripComboBox1.Text

            ' get_number leaves its result in the shared new_number, which is read right after,
            ' before anything else can change it.
            get_number("bill2")
            now_number_bill67 = new_number
            Stattt = "N"
            TextBox4.Text = now_number_bill67
            ToolStripLabel3.Text = user_name
            ToolStripLabel9.Text = ""
            Label209.Text = comp_name
            Label42.Text = 1
            table_aa = 1
            TextBox1.Text = ""
            Label23.Text = ""
            Label24.Text = ""
            Label2.Text = "0"
            Label49.Text = 0
            Label53.Text = "0"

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
            Label43.Text = ""
            TextBox13.Text = ""
            TextBox14.Text = ""
            GroupBox1.Visible = False
            ToolStripComboBox3.Text = ""
            ' Turns the stored values "محلي" and "Dine in" into the singles-section value before
            ' the caption is chosen.
            If bas414 = "محلي" Then
                bas414 = "محلي افراد"
            ElseIf bas414 = "Dine in" Then
                bas414 = "Singles section"
            End If

            ' With close_lan "1" or "3" the Arabic caption is kept, and an empty bas414 falls back
            ' to the singles section. With "2" the value is mapped to English, so "سفري" becomes
            ' "Take away". With any other close_lan, or an unmatched bas414 under "2", ButtonX1
            ' keeps its old text.
            If close_lan = "1" Or close_lan = "3" Then
                If bas414 = "" Then
                    ButtonX1.Text = "محلي افراد"
                Else
                    ButtonX1.Text = bas414
                End If
            ElseIf close_lan = "2" Then


                If bas414 = "" Then
                    ButtonX1.Text = "Singles section"
                ElseIf bas414 = "محلي افراد" Then
                    ButtonX1.Text = "Singles section"
                ElseIf bas414 = "محلي عوائل" Then
                    ButtonX1.Text = "Family section"
                ElseIf bas414 = "طاولة" Then
                    ButtonX1.Text = "Table"
                ElseIf bas414 = "سفري" Then
                    ButtonX1.Text = "Take away"
                ElseIf bas414 = "توصيل" Then
                    ButtonX1.Text = "Delivery"
                ElseIf bas414 = "هاتف" Then
                    ButtonX1.Text = "Phone"
                ElseIf bas414 = "تطبيقات" Then
                    ButtonX1.Text = "Applications"
                End If
            End If
            ' Both branches set the same values, so whatever the caption, both flags become "New"
            ' unless opeen_table1 is "close", and then they stay as they were.
            If (ButtonX1.Text = "طاولة" And opeen_table1 = "Add") Or (ButtonX1.Text = "Table" And opeen_table1 = "Add") Then
                opeen_table = "New"
                opeen_table1 = "New"
            ElseIf opeen_table1 <> "close" Then
                opeen_table = "New"
                opeen_table1 = "New"
            End If

            Label18.Text = 0
            Label3.Text = 0
            Label17.Text = 0
            Label13.Text = 0
            ' drdr is set to 1 only for the span of these edits made in code and the focus change
            ' below, and put back to 0 right after each.
            drdr = 1
            TextBox5.Text = ""
            drdr = 0
            Label20.Text = 0
            drdr = 1
            TextBox2.Text = ""
            drdr = 0
            ToolStripLabel6.Text = 0
            SwitchButton1.Value = False

            Label60.Text = ""
            Label63.Text = ""
            Label65.Text = ""
            Label67.Text = ""
            Label66.Text = ""
            Label74.Text = ""
            Label74.Visible = False

            app_credit = 0

            Label32.Visible = False
            Label29.Visible = False
            boi = "n"
            ' The grid is emptied and refilled with 600 blank rows, so item entry writes into rows
            ' that already exist. Colouring and numbering run after the rows exist.
            DataGridView1.Rows.Clear()
            DataGridView1.Rows.Add(600)


            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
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
            Label34.Enabled = True
            qr001 = ""
            qr002 = ""
            qr003 = ""
            qr004 = ""
            qr005 = ""
            ' The five qr fields are emptied first. Then bas764 "0" selects qr02 and any other
            ' value selects qr01.
            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If
            ' An empty reselbox shows a notice that no default branch is set and closes the form,
            ' even though the reset above has already run.
            If reselbox = "" Then
                MsgBox("لا يوجد لديك فرع افتراضي الرجاء ضبط خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")


                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3065")
            Me.Close()
        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        TextBox5.Select()
        TextBox5.Focus()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ' Runs the same reset, including the confirmation prompt.
        Label35_Click(sender, e)
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Try

            ' When the chosen name equals bas42, the rate is fixed at 1 and locked. Any other name
            ' is looked up in the currency table by cname, and the box stays editable.
            If ComboBox3.Text <> bas42 Then
                strSQL = "select * from currency where cname = @cname"
                data_adapter = New SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@cname", ComboBox3.Text)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                ' If several rows match, the last one is used. No match or a blank cnumber gives a
                ' rate of 1; for example, two rows with cnumber 3.75 and 3.80 give 3.80.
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
            ' The cursor is set back to the default even when the query fails.
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Try
            ' pluss_row is reset to -1 on every key press, before the empty-text check, so even
            ' ignored keys clear it.
            pluss_row = -1


            ' While TextBox1 is empty or only spaces, every key is ignored, Escape included.
            If TextBox1.Text.Trim = "" Then
                Exit Sub
            End If
            If e.KeyChar = ChrW(Keys.Enter) Then
                add_new_item()

            ElseIf e.KeyChar = Chr(Keys.Escape) Then
                TextBox1.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3061")
        Finally
            ' Focus goes back to TextBox1 after every key, also after an error, so scanning or
            ' typing can go on.
            TextBox1.Select()
            TextBox1.Focus()
        End Try
    End Sub

End Class
