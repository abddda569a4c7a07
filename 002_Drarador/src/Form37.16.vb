' Form37 sends the current total to serial displays on several COM ports, applies a pending note
' to the selected grid row, checks branch settings before continuing, and collects the distinct
' non-blank Column5 values of the grid into ListbX. Button13_Click writes to each port in its own
' Try block, so a missing or busy port is skipped without stopping the others. It then clears the
' inputs and calls tut with pross01 set to 2. chk_printer keeps print_i equal to the number of
' entries it adds.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar
Imports System.IO.Ports

Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Try

            ' Each port is opened at 9600 baud, 8 data bits, no parity and one stop bit. The empty
            ' Catch swallows any failure to open or write.
            Using serialPort As New SerialPort("COM2", 9600, Parity.None, 8, StopBits.One)
            serialPort.Open()
            ' Writes the form feed control character (0x0C) before the two text lines.
            serialPort.Write(Convert.ToString(Chr(&HC)))

            serialPort.WriteLine(Label2.Text)
            serialPort.WriteLine("Total : " + Label2.Text.Trim())
            serialPort.Dispose()
            serialPort.Close()
            End Using
        Catch ex As Exception
        End Try
        Try

            Using serialPort As New SerialPort("COM3", 9600, Parity.None, 8, StopBits.One)
            serialPort.Open()
            serialPort.Write(Convert.ToString(Chr(&HC)))

            serialPort.WriteLine(Label2.Text)
            serialPort.WriteLine("Total : " + Label2.Text.Trim())
            serialPort.Dispose()
            serialPort.Close()
            End Using
        Catch ex As Exception
        End Try
        Try

            Using serialPort As New SerialPort("COM4", 9600, Parity.None, 8, StopBits.One)
            serialPort.Open()
            serialPort.Write(Convert.ToString(Chr(&HC)))

            serialPort.WriteLine(Label2.Text)
            serialPort.WriteLine("Total : " + Label2.Text.Trim())
            serialPort.Dispose()
            serialPort.Close()
            End Using
        Catch ex As Exception
        End Try
        Try

            Using serialPort As New SerialPort("COM5", 9600, Parity.None, 8, StopBits.One)
            serialPort.Open()
            serialPort.Write(Convert.ToString(Chr(&HC)))

            serialPort.WriteLine(Label2.Text)
            serialPort.WriteLine("Total : " + Label2.Text.Trim())
            serialPort.Dispose()
            serialPort.Close()
            End Using
        Catch ex As Exception
        End Try
        Try

            Using serialPort As New SerialPort("COM6", 9600, Parity.None, 8, StopBits.One)
            serialPort.Open()
            serialPort.Write(Convert.ToString(Chr(&HC)))

            serialPort.WriteLine(Label2.Text)
            serialPort.WriteLine("Total : " + Label2.Text.Trim())
            serialPort.Dispose()
            serialPort.Close()
            End Using
        Catch ex As Exception
        End Try

        ' Without a current row i is -1 and the pending note is not applied.
        Dim i As Integer = If(DataGridView1.CurrentRow Is Nothing, -1, DataGridView1.CurrentRow.Index)

        ' The note in Label25 must be non-blank and a row must be selected. The note then goes
        ' into Column3, and the inputs are cleared so the next entry starts in TextBox1.
        If Label25.Text.Trim <> "" AndAlso i >= 0 Then
            DataGridView1.Rows(i).Cells("Column3").Value = Label25.Text
            Label25.Text = ""
            TextBox1.Text = ""
            TextBox1.Select()
            TextBox1.Focus()
        End If

        pross01 = 2
        tut()

        ' The sound path joins pp1 directly to the file name, so pp1 must end with a path
        ' separator. Playback runs in the background and does not block the handler.
        My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)

        TextBox5.Select()
        TextBox5.Focus()
        TextBox5.SelectAll()
    End Sub

    Private Sub Label34_Click(sender As Object, e As EventArgs) Handles Label34.Click
        Try
            ' If either combo box is blank, a warning is shown and the form is closed. Any
            ' exception in this handler is swallowed.
            If ToolStripComboBox1.Text.Trim = "" Or ToolStripComboBox2.Text.Trim = "" Then
                MsgBox("لا يوجد لديك فرع افتراضي الرجاء ضبط خيارات الفواتير", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Me.Close()
            End If

            Process2_Exited(sender, e)
        Catch ex As Exception

        End Try
    End Sub
    Sub chk_printer()
        Dim pr1 As String
        Try
            ListbX.Items.Clear()
            print_i = 0
            Dim name As String

            ' Reads rows 0 through cr11 inclusive, so cr11 must not exceed the last row index. A
            ' blank Column5 is skipped. A cell whose value is Nothing throws, which ends the loop
            ' through the Catch.
            For j = 0 To cr11


                name = DataGridView1.Rows(j).Cells("Column5").Value.ToString

                If name <> "" Then


                    '-----------------------------------------------
                    If j = 0 Then
                        pr1 = name
                        print_i = 1
                        Item = ListbX.Items.Add(name)
                        Item.SubItems.Add(DataGridView1.Rows(j).Cells("Column6").Value.ToString)
                        Item.SubItems.Add(DataGridView1.Rows(j).Cells("Column11").Value.ToString)
                    Else

                        ' pr1 holds the last added name, so an immediate repeat is skipped without
                        ' a scan. Other names are searched in ListbX and jump to 99999 if already
                        ' present. Example: the values A, A, B, A give the entries A and B, with
                        ' print_i = 2.
                        If pr1 <> name Then
                            For i As Integer = 0 To ListbX.Items.Count - 1

                                If ListbX.Items.Item(i).Text = name Then

                                    GoTo 99999
                                End If
                            Next

                            pr1 = name
                            print_i = print_i + 1
                            Item = ListbX.Items.Add(name)
                            Item.SubItems.Add(DataGridView1.Rows(j).Cells("Column6").Value.ToString)
                            Item.SubItems.Add(DataGridView1.Rows(j).Cells("Column11").Value.ToString)

                        End If
                    End If
                End If
99999:
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4166")
        End Try
    End Sub
End Class
