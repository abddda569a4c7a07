' Handles events on a form that builds an on-screen letter keypad, sends a price line to pole
' displays over serial ports, keeps two store combo boxes in step, and manages a suggestion list
' under TextBox1. When Process1 exits, a grid of letter buttons is laid out row by row in PanelEx3
' through shared position fields, and every placed button is wired to ClickButton3. A change to
' Label24 writes its text to COM2 through COM6 in turn. Picking a store in ToolStripComboBox4
' fills its paired name in ToolStripComboBox5 and sets wer_hous from the store's position in
' stores1, while ToolStripComboBox5 only fills the name back into ToolStripComboBox4.
Imports System.Data.SqlClient
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the keypad only when close_lan is "1", "2" or "3": "1" and "3" give Arabic letters,
    ''' "2" gives A to Z, and any other value adds no buttons. Every call adds new buttons to
    ''' PanelEx3 without removing earlier ones.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        If close_lan = "1" Or close_lan = "3" Then

            ' pw holds the panel width and emp_X the width still free on the current row, while th
            ' is the gap in pixels kept around every button. These and row_b, xb, yb and xxb are
            ' form-level fields shared by both branches.
            pw = PanelEx3.Width
            emp_X = pw
            th = 2
            Dim wbn As Integer = 25
            Dim hbn As Integer = 27
            ' The array has slots 0 to 30, but only slots 0 to 28 are created; slot 0 is the "*"
            ' key and the rest follow in alphabet order.
            Dim buttons(30) As Button
            For i As Integer = 0 To 28
                buttons(i) = New Button
            Next i
            Dim fts As FontStyle
            fts = FontStyle.Bold
            For I As Integer = 0 To 28
                buttons(I).Width = wbn
                buttons(I).Height = hbn
                buttons(I).Font = New Font(bas150, 11, fts, GraphicsUnit.Point)

                If I = 0 Then
                    buttons(I).Text = "*"
                ElseIf I = 1 Then
                    buttons(I).Text = "ا"
                ElseIf I = 2 Then
                    buttons(I).Text = "ب"
                ElseIf I = 3 Then
                    buttons(I).Text = "ت"
                ElseIf I = 4 Then
                    buttons(I).Text = "ث"
                ElseIf I = 5 Then
                    buttons(I).Text = "ج"
                ElseIf I = 6 Then
                    buttons(I).Text = "ح"
                ElseIf I = 7 Then
                    buttons(I).Text = "خ"
                ElseIf I = 8 Then
                    buttons(I).Text = "د"
                ElseIf I = 9 Then
                    buttons(I).Text = "ذ"
                ElseIf I = 10 Then
                    buttons(I).Text = "ر"
                ElseIf I = 11 Then
                    buttons(I).Text = "ز"
                ElseIf I = 12 Then
                    buttons(I).Text = "س"

                ElseIf I = 13 Then
                    buttons(I).Text = "ش"
                ElseIf I = 14 Then
                    buttons(I).Text = "ص"
                ElseIf I = 15 Then
                    buttons(I).Text = "ض"
                ElseIf I = 16 Then
                    buttons(I).Text = "ط"
                ElseIf I = 17 Then
                    buttons(I).Text = "ظ"
                ElseIf I = 18 Then
                    buttons(I).Text = "ع"
                ElseIf I = 19 Then
                    buttons(I).Text = "غ"
                ElseIf I = 20 Then
                    buttons(I).Text = "ف"
                ElseIf I = 21 Then
                    buttons(I).Text = "ق"
                ElseIf I = 22 Then
                    buttons(I).Text = "ك"
                ElseIf I = 23 Then
                    buttons(I).Text = "ل"
                ElseIf I = 24 Then
                    buttons(I).Text = "م"
                ElseIf I = 25 Then
                    buttons(I).Text = "ن"
                ElseIf I = 26 Then
                    buttons(I).Text = "ه"
                ElseIf I = 27 Then
                    buttons(I).Text = "و"
                ElseIf I = 28 Then
                    buttons(I).Text = "ي"
                Else
                    buttons(I).Text = "*"
                End If

                ' A button joins the current row while at least one button width is still free.
                ' Tracing pw = 100: button 0 goes at x=2 and leaves 71 free with xxb=29; button 1
                ' goes at x=29 and leaves 44 with xxb=56; button 2 goes at x=56 and leaves 17;
                ' button 3 then wraps.
                If emp_X >= wbn Then
                    If I = 0 Then
                        row_b = 1
                        yb = th
                        xb = th
                        emp_X = emp_X - (th + wbn + th)
                        xxb = th + wbn + th
                    Else
                        If row_b = 1 Then
                            yb = th
                        Else
                            ' Each earlier row takes one button height plus one gap, so row 2
                            ' starts at y = 29*1 + 2 = 31.
                            yb = ((hbn + th) * (row_b - 1)) + th

                        End If
                        xb = xxb
                        xxb = xxb + wbn + th
                        emp_X = emp_X - wbn - th

                    End If

                Else
                    ' Starts a new row at x=th, resets the free width to the full panel width less
                    ' the first button and its two gaps, and sets xxb to the x of the next button.
                    row_b = row_b + 1
                    emp_X = pw
                    emp_X = emp_X - (th + wbn + th)
                    yb = ((hbn + th) * (row_b - 1)) + th
                    xb = th
                    xxb = th + wbn + th

                End If

                buttons(I).Top = yb
                buttons(I).Left = xb
                PanelEx3.Controls.Add(buttons(I))

                ' All letters share the ClickButton3 handler, so it has to tell keys apart through
                ' the sender button, most likely by its Text.
                AddHandler buttons(I).Click, New EventHandler(AddressOf ClickButton3)


            Next I
        ElseIf close_lan = "2" Then

            pw = PanelEx3.Width
            emp_X = pw
            th = 2
            ' Latin keys are 27 pixels wide instead of 25; the wrap test and the steps between
            ' buttons use wbn, so the grid spacing adapts.
            Dim wbn As Integer = 27
            Dim hbn As Integer = 27
            Dim buttons(30) As Button
            For i As Integer = 0 To 28
                buttons(i) = New Button
            Next i
            Dim fts As FontStyle
            fts = FontStyle.Bold
            ' Only indices 0 to 26 are placed here ("*" plus A to Z), so slots 27 and 28 are
            ' created but never added to the panel.
            For I As Integer = 0 To 26
                buttons(I).Width = wbn
                buttons(I).Height = hbn
                buttons(I).Font = New Font(bas150, 11, fts, GraphicsUnit.Point)

                If I = 0 Then
                    buttons(I).Text = "*"
                ElseIf I = 1 Then
                    buttons(I).Text = "A"
                ElseIf I = 2 Then
                    buttons(I).Text = "B"
                ElseIf I = 3 Then
                    buttons(I).Text = "C"
                ElseIf I = 4 Then
                    buttons(I).Text = "D"
                ElseIf I = 5 Then
                    buttons(I).Text = "E"
                ElseIf I = 6 Then
                    buttons(I).Text = "F"
                ElseIf I = 7 Then
                    buttons(I).Text = "G"
                ElseIf I = 8 Then
                    buttons(I).Text = "H"
                ElseIf I = 9 Then
                    buttons(I).Text = "I"
                ElseIf I = 10 Then
                    buttons(I).Text = "J"
                ElseIf I = 11 Then
                    buttons(I).Text = "K"
                ElseIf I = 12 Then
                    buttons(I).Text = "L"

                ElseIf I = 13 Then
                    buttons(I).Text = "M"
                ElseIf I = 14 Then
                    buttons(I).Text = "N"
                ElseIf I = 15 Then
                    buttons(I).Text = "O"
                ElseIf I = 16 Then
                    buttons(I).Text = "P"
                ElseIf I = 17 Then
                    buttons(I).Text = "Q"
                ElseIf I = 18 Then
                    buttons(I).Text = "R"
                ElseIf I = 19 Then
                    buttons(I).Text = "S"
                ElseIf I = 20 Then
                    buttons(I).Text = "T"
                ElseIf I = 21 Then
                    buttons(I).Text = "U"
                ElseIf I = 22 Then
                    buttons(I).Text = "V"
                ElseIf I = 23 Then
                    buttons(I).Text = "W"
                ElseIf I = 24 Then
                    buttons(I).Text = "X"
                ElseIf I = 25 Then
                    buttons(I).Text = "Y"
                ElseIf I = 26 Then
                    buttons(I).Text = "Z"
                Else
                    buttons(I).Text = "*"
                End If

                If emp_X >= wbn Then
                    If I = 0 Then
                        row_b = 1
                        yb = th
                        xb = th
                        emp_X = emp_X - (th + wbn + th)
                        xxb = th + wbn + th
                    Else
                        If row_b = 1 Then
                            yb = th
                        Else
                            yb = ((hbn + th) * (row_b - 1)) + th

                        End If
                        xb = xxb
                        xxb = xxb + wbn + th
                        emp_X = emp_X - wbn - th

                    End If

                Else
                    row_b = row_b + 1
                    emp_X = pw
                    emp_X = emp_X - (th + wbn + th)
                    yb = ((hbn + th) * (row_b - 1)) + th
                    xb = th
                    xxb = th + wbn + th

                End If

                buttons(I).Top = yb
                buttons(I).Left = xb
                PanelEx3.Controls.Add(buttons(I))

                AddHandler buttons(I).Click, New EventHandler(AddressOf ClickButton3)


            Next I

        End If


    End Sub

    ''' <summary>
    ''' Lowers the shared counter possss by one every time this form closes, whatever the close
    ''' reason.
    ''' </summary>
    Private Sub Form67_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        possss = possss - 1

    End Sub

    Private Sub Label24_TextChanged(sender As Object, e As EventArgs) Handles Label24.TextChanged
        ''For Display2
        Try
            ' The same write is tried on COM2, COM3, COM4, COM5 and COM6 at 9600 baud, 8N1, each
            ' inside its own Try with an empty Catch, so a port that is missing or busy is skipped
            ' and the next one is still tried.
            Using serialPort_o As New System.IO.Ports.SerialPort("COM2", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            serialPort_o.Open()

            ' Chr(12) is the ASCII form feed, which the display takes as a clear before the new
            ' line is written.
            serialPort_o.Write(Convert.ToString(Chr(12)))  ''clear data on pole display

            ' An empty or blank label shows the greeting line; otherwise the trimmed label text
            ' follows "Price : ".
            If Label24.Text.Trim = "" Then
                serialPort_o.WriteLine("Welocme Customer")


            Else

                serialPort_o.WriteLine("Price : " & Label24.Text.Trim)

            End If

            serialPort_o.Dispose()
            serialPort_o.Close()
            End Using

        Catch ex_one As Exception

        End Try

        Try
            ' Same sequence as the COM2 block; only the port name differs.
            Using serialPort_o As New System.IO.Ports.SerialPort("COM3", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            serialPort_o.Open()

            serialPort_o.Write(Convert.ToString(Chr(12)))  ''clear data on pole display

            If Label24.Text.Trim = "" Then
                serialPort_o.WriteLine("Welocme Customer")


            Else

                serialPort_o.WriteLine("Price : " & Label24.Text.Trim)

            End If

            serialPort_o.Dispose()
            serialPort_o.Close()
            End Using

        Catch ex_one As Exception

        End Try


        Try
            Using serialPort_o As New System.IO.Ports.SerialPort("COM4", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            serialPort_o.Open()

            serialPort_o.Write(Convert.ToString(Chr(12)))  ''clear data on pole display

            If Label24.Text.Trim = "" Then
                serialPort_o.WriteLine("Welocme Customer")


            Else

                serialPort_o.WriteLine("Price : " & Label24.Text.Trim)

            End If

            serialPort_o.Dispose()
            serialPort_o.Close()
            End Using

        Catch ex_one As Exception

        End Try

        Try
            Using serialPort_o As New System.IO.Ports.SerialPort("COM5", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            serialPort_o.Open()

            serialPort_o.Write(Convert.ToString(Chr(12)))  ''clear data on pole display

            If Label24.Text.Trim = "" Then
                serialPort_o.WriteLine("Welocme Customer")


            Else

                serialPort_o.WriteLine("Price : " & Label24.Text.Trim)

            End If

            serialPort_o.Dispose()
            serialPort_o.Close()
            End Using

        Catch ex_one As Exception

        End Try

        Try
            Using serialPort_o As New System.IO.Ports.SerialPort("COM6", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            serialPort_o.Open()

            serialPort_o.Write(Convert.ToString(Chr(12)))  ''clear data on pole display

            If Label24.Text.Trim = "" Then
                serialPort_o.WriteLine("Welocme Customer")


            Else

                serialPort_o.WriteLine("Price : " & Label24.Text.Trim)

            End If

            serialPort_o.Dispose()
            serialPort_o.Close()
            End Using

        Catch ex_one As Exception

        End Try

    End Sub

    Private Sub ToolStripComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox4.SelectedIndexChanged
        Dim ddnm As String
        Try

            ' With several rows for one sname, ordering by sdef ascending and taking the last row
            ' picks the one with the highest sdef.
            strSQL2 = "select * from stores1 where sname=@sname order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", ToolStripComboBox4.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 is the last row index, so an empty result gives -1 and skips the update.
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ToolStripComboBox5.Text = data_row2("sname1")
                ' ddnm is only set when the name exists; if it does not, no row in the loop below
                ' can match it and wer_hous keeps its earlier value.
                ddnm = ToolStripComboBox4.Text
            End If

            ' All stores are read in snumber order so that a row's index in this list is the
            ' store's position used below.
            strSQL39 = "select * from stores1 order by snumber asc"
            data_adapter39 = New SqlDataAdapter(strSQL39, CSUD)
            data_set39 = New DataSet
            data_adapter39.Fill(data_set39)
            kk39 = data_set39.Tables(0).Rows.Count - 1
            If kk39 >= 0 Then
                For I As Integer = Val("0") To kk39
                    data_row39 = data_set39.Tables(0).Rows(I)
                    ' The position of the matching row picks wer_hous: index 0 gives "trem41" and
                    ' each next index adds one, so a store at index 2 gives "trem43".
                    If CStr(data_row39("sname")) = ddnm Then
                        If I = Val("0") Then
                            ' Positions past 14 match no branch and leave wer_hous unchanged.
                            wer_hous = "trem41"
                        ElseIf I = Val("1") Then
                            wer_hous = "trem42"
                        ElseIf I = Val("2") Then
                            wer_hous = "trem43"
                        ElseIf I = Val("3") Then
                            wer_hous = "trem44"
                        ElseIf I = Val("4") Then
                            wer_hous = "trem45"
                        ElseIf I = Val("5") Then
                            wer_hous = "trem46"
                        ElseIf I = Val("6") Then
                            wer_hous = "trem47"
                        ElseIf I = Val("7") Then
                            wer_hous = "trem48"
                        ElseIf I = Val("8") Then
                            wer_hous = "trem49"
                        ElseIf I = Val("9") Then
                            wer_hous = "trem50"
                        ElseIf I = Val("10") Then
                            wer_hous = "trem51"
                        ElseIf I = Val("11") Then
                            wer_hous = "trem52"
                        ElseIf I = Val("12") Then
                            wer_hous = "trem53"
                        ElseIf I = Val("13") Then
                            wer_hous = "trem54"
                        ElseIf I = Val("14") Then
                            wer_hous = "trem55"

                        End If

                    End If

                Next

            Else
                ' "trem34" is used only when stores1 holds no rows at all, not when the selected
                ' name is simply absent.
                wer_hous = "trem34"

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4878")
        End Try
    End Sub

    Private Sub ToolStripComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox5.SelectedIndexChanged
        Try

            ' Reverse lookup: finds the row by its sname1 value and copies its sname into
            ' ToolStripComboBox4, again taking the row with the highest sdef. Unlike the handler
            ' above, it does not set wer_hous itself.
            strSQL2 = "select * from stores1 where sname1=@sname1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@sname1", ToolStripComboBox5.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ToolStripComboBox4.Text = data_row2("sname")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4879")
        End Try
    End Sub

    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        Try
            ' Leaving the text box with some text and at least one suggestion moves focus into the
            ' list; otherwise the list is hidden and emptied so stale suggestions are not shown
            ' next time.
            If ListView1.Items.Count >= 1 And TextBox1.Text.Trim <> "" Then
                ListView1.Visible = True
                ListView1.BringToFront()
                ListView1.Select()
                ListView1.Focus()
            Else
                ListView1.Visible = False
                ListView1.Items.Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5145")
        End Try
    End Sub

    Private Sub ListView1_Enter(sender As Object, e As EventArgs) Handles ListView1.Enter
        ' Selecting the first item on entry means keyboard moves in the list start from the top
        ' instead of from no selection, including when TextBox1_Leave moves focus here.
        If ListView1.Items.Count >= 1 Then
            ListView1.Items.Item(0).Selected = True
        End If
    End Sub

End Class
