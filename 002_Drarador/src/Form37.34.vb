' Builds an on-screen letter keypad in PanelEx3 when Process1 exits, sends the Label24 price text
' to serial devices on COM2 to COM6, keeps the two store combo boxes in step through the stores1
' table, and batch-reprocesses bill2 invoices. The keypad layout keeps its running position in
' shared fields (pw, emp_X, th, row_b, xb, xxb, yb), so each button's place depends on the one
' placed before it. The batch run in Process3_Exited loads each matching invoice into the form
' through TextBox4_Leave and then calls Label34_Click with msg1_67 set to 5, and the Finally block
' puts msg1_67 back to 1. The remaining handlers center panels on resize, drag GroupPanel2 and
' highlight Label82.
Imports System.IO.Ports
Imports System.Management
Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Text.PrivateFontCollection

Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    Private Sub Process1_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process1.Exited
        ' close_lan "1" or "3" builds the Arabic keypad ("*" plus 28 letters, 25 px wide), and "2"
        ' builds the Latin one ("*" plus A–Z, 27 px wide). Any other value adds no buttons.
        If close_lan = "1" Or close_lan = "3" Then

            ' pw is the panel width, emp_X is the width still free in the current row, and th is
            ' the gap in pixels kept on each side of a button.
            pw = PanelEx3.Width : emp_X = pw : th = 2

            Dim W1 As Integer = 25
            Dim H1 As Integer = 27


            ' The array has slots 0 to 30, but only 0 to 28 are created and used.
            Dim btn(30) As Button
            Dim i As Integer
            For i = 0 To 28
                btn(i) = New Button
            Next

            Dim F As FontStyle
            F = FontStyle.Bold

            For i = 0 To 28
                btn(i).Width = W1
                btn(i).Height = H1

                ' Every key uses the font family held in bas150 at 11 points bold.
                btn(i).Font = New Font(bas150, "11", F, GraphicsUnit.Point)

                If i = 0 Then
                    btn(i).Text = ("*")
                ElseIf i = 1 Then
                    btn(i).Text = ("ا")
                ElseIf i = 2 Then
                    btn(i).Text = ("ب")
                ElseIf i = 3 Then
                    btn(i).Text = ("ت")
                ElseIf i = 4 Then
                    btn(i).Text = ("ث")
                ElseIf i = 5 Then
                    btn(i).Text = ("ج")
                ElseIf i = 6 Then
                    btn(i).Text = ("ح")
                ElseIf i = 7 Then
                    btn(i).Text = ("خ")
                ElseIf i = 8 Then
                    btn(i).Text = ("د")
                ElseIf i = 9 Then
                    btn(i).Text = ("ذ")
                ElseIf i = 10 Then
                    btn(i).Text = ("ر")
                ElseIf i = 11 Then
                    btn(i).Text = ("ز")
                ElseIf i = 12 Then
                    btn(i).Text = ("س")
                ElseIf i = 13 Then
                    btn(i).Text = ("ش")
                ElseIf i = 14 Then
                    btn(i).Text = ("ص")
                ElseIf i = 15 Then
                    btn(i).Text = ("ض")
                ElseIf i = 16 Then
                    btn(i).Text = ("ط")
                ElseIf i = 17 Then
                    btn(i).Text = ("ظ")
                ElseIf i = 18 Then
                    btn(i).Text = ("ع")
                ElseIf i = 19 Then
                    btn(i).Text = ("غ")
                ElseIf i = 20 Then
                    btn(i).Text = ("ف")
                ElseIf i = 21 Then
                    btn(i).Text = ("ق")
                ElseIf i = 22 Then
                    btn(i).Text = ("ك")
                ElseIf i = 23 Then
                    btn(i).Text = ("ل")
                ElseIf i = 24 Then
                    btn(i).Text = ("م")
                ElseIf i = 25 Then
                    btn(i).Text = ("ن")
                ElseIf i = 26 Then
                    btn(i).Text = ("ه")
                ElseIf i = 27 Then
                    btn(i).Text = ("و")
                ElseIf i = 28 Then
                    btn(i).Text = ("ي")
                Else
                    btn(i).Text = ("*")

                End If

                ' Starts a new row when the free width can't fit another button. For example, with
                ' a 200 px panel: button 0 goes at x=2 and leaves 171; buttons 1 to 6 go at x=29,
                ' 56, 83, 110, 137 and 164 and leave 9. Button 7 then wraps to x=2,
                ' y=(27+2)*1+2=31.
                If emp_X < W1 Then
                    row_b = row_b + 1
                    emp_X = pw
                    emp_X = emp_X - (th + W1 + th)
                    yb = (H1 + th) * (row_b - 1) + th
                    xb = th
                    xxb = th + W1 + th

                Else
                    ' The first button starts row 1 only when it fits. If the panel is narrower
                    ' than one button, it takes the wrap branch above, and row_b carries on from
                    ' its previous value.
                    If i = 0 Then
                        row_b = 1
                        yb = th
                        xb = th
                        emp_X = emp_X - (th + W1 + th)
                        xxb = th + W1 + th

                    Else
                        ' Both branches give th for row 1, because (H1+th)*0+th equals th.
                        If row_b = 1 Then
                            yb = th
                        Else
                            yb = (H1 + th) * (row_b - 1) + th
                        End If
                        ' xb takes the x saved by the previous button, and xxb moves one button
                        ' plus one gap to the right for the next.
                        xb = xxb
                        xxb = xxb + W1 + th
                        emp_X = emp_X - (W1 + th)
                    End If

                End If

                btn(i).Top = yb
                btn(i).Left = xb
                PanelEx3.Controls.Add(btn(i))
                ' Each key routes its click to ClickButton3. Nothing clears PanelEx3 first, so
                ' another Exited event adds a second set of buttons.
                AddHandler btn(i).Click, AddressOf ClickButton3
            Next

        ElseIf close_lan = "2" Then

            ' The Latin branch uses the same wrapping layout as the Arabic branch. Only the button
            ' width and the labels differ.
            pw = PanelEx3.Width : emp_X = pw : th = 2

            Dim W1 As Integer = 27
            Dim H1 As Integer = 27


            Dim btn(30) As Button
            Dim i As Integer
            For i = 0 To 28
                btn(i) = New Button
            Next

            Dim F As FontStyle
            F = FontStyle.Bold

            ' Places 27 keys: "*" followed by A to Z.
            For i = 0 To 26
                btn(i).Width = W1
                btn(i).Height = H1

                btn(i).Font = New Font(bas150, "11", F, GraphicsUnit.Point)

                If i = 0 Then
                    btn(i).Text = ("*")
                ElseIf i = 1 Then
                    btn(i).Text = ("A")
                ElseIf i = 2 Then
                    btn(i).Text = ("B")
                ElseIf i = 3 Then
                    btn(i).Text = ("C")
                ElseIf i = 4 Then
                    btn(i).Text = ("D")
                ElseIf i = 5 Then
                    btn(i).Text = ("E")
                ElseIf i = 6 Then
                    btn(i).Text = ("F")
                ElseIf i = 7 Then
                    btn(i).Text = ("G")
                ElseIf i = 8 Then
                    btn(i).Text = ("H")
                ElseIf i = 9 Then
                    btn(i).Text = ("I")
                ElseIf i = 10 Then
                    btn(i).Text = ("J")
                ElseIf i = 11 Then
                    btn(i).Text = ("K")
                ElseIf i = 12 Then
                    btn(i).Text = ("L")
                ElseIf i = 13 Then
                    btn(i).Text = ("M")
                ElseIf i = 14 Then
                    btn(i).Text = ("N")
                ElseIf i = 15 Then
                    btn(i).Text = ("O")
                ElseIf i = 16 Then
                    btn(i).Text = ("P")
                ElseIf i = 17 Then
                    btn(i).Text = ("Q")
                ElseIf i = 18 Then
                    btn(i).Text = ("R")
                ElseIf i = 19 Then
                    btn(i).Text = ("S")
                ElseIf i = 20 Then
                    btn(i).Text = ("T")
                ElseIf i = 21 Then
                    btn(i).Text = ("U")
                ElseIf i = 22 Then
                    btn(i).Text = ("V")
                ElseIf i = 23 Then
                    btn(i).Text = ("W")
                ElseIf i = 24 Then
                    btn(i).Text = ("X")
                ElseIf i = 25 Then
                    btn(i).Text = ("Y")
                ElseIf i = 26 Then
                    btn(i).Text = ("Z")
                Else
                    btn(i).Text = ("*")

                End If

                If emp_X < W1 Then
                    row_b = row_b + 1
                    emp_X = pw
                    emp_X = emp_X - (th + W1 + th)
                    yb = (H1 + th) * (row_b - 1) + th
                    xb = th
                    xxb = th + W1 + th

                Else
                    If i = 0 Then
                        row_b = 1
                        yb = th
                        xb = th
                        emp_X = emp_X - (th + W1 + th)
                        xxb = th + W1 + th

                    Else
                        If row_b = 1 Then
                            yb = th
                        Else
                            yb = (H1 + th) * (row_b - 1) + th
                        End If
                        xb = xxb
                        xxb = xxb + W1 + th
                        emp_X = emp_X - (W1 + th)
                    End If

                End If

                btn(i).Top = yb
                btn(i).Left = xb
                PanelEx3.Controls.Add(btn(i))
                AddHandler btn(i).Click, AddressOf ClickButton3
            Next
        End If
    End Sub

    Private Sub Form37_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Decrements the shared counter possss every time this form closes.
        possss = possss - 1
    End Sub


    ''' <summary>
    ''' Sends the text to each of COM2 to COM6 in turn, with 9600 baud, 8 data bits, no parity and
    ''' one stop bit. Each port has its own Try, so a missing or busy port is skipped silently and
    ''' the rest are still written.
    ''' </summary>
    Private Sub Label24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label24.TextChanged

        Try

            ' Declared As Object, so the SerialPort calls below are late-bound.
            Dim printer As Object
            Const myChar As Char = ChrW(12)
            printer = New SerialPort("COM2", 9600, Parity.None, 8, StopBits.One)
            printer.Open()

            ' Sends the form-feed control character, ChrW(12), before the line of text.
            printer.Write(Convert.ToString(myChar))
            ' An empty or blank price shows the greeting line instead of "Price : ".
            If Label24.Text.Trim = "" Then
                printer.WriteLine("Welocme Customer")
            Else
                printer.WriteLine("Price : " & Label24.Text.Trim)
            End If

            printer.Dispose()
            printer.Close()


        Catch ex As Exception

        End Try


        Try
            Dim printer As Object
            Const myChar As Char = ChrW(12)
            printer = New SerialPort("COM3", 9600, Parity.None, 8, StopBits.One)
            printer.Open()

            printer.Write(Convert.ToString(myChar))
            If Label24.Text.Trim = "" Then
                printer.WriteLine("Welocme Customer")
            Else
                printer.WriteLine("Price : " & Label24.Text.Trim)
            End If

            printer.Dispose()
            printer.Close()

        Catch ex As Exception

        End Try

        Try
            Dim printer As Object
            Const myChar As Char = ChrW(12)
            printer = New SerialPort("COM4", 9600, Parity.None, 8, StopBits.One)
            printer.Open()

            printer.Write(Convert.ToString(myChar))
            If Label24.Text.Trim = "" Then
                printer.WriteLine("Welocme Customer")
            Else
                printer.WriteLine("Price : " & Label24.Text.Trim)
            End If

            printer.Dispose()
            printer.Close()

        Catch ex As Exception

        End Try

        Try
            Dim printer As Object
            Const myChar As Char = ChrW(12)
            printer = New SerialPort("COM5", 9600, Parity.None, 8, StopBits.One)
            printer.Open()

            printer.Write(Convert.ToString(myChar))
            If Label24.Text.Trim = "" Then
                printer.WriteLine("Welocme Customer")
            Else
                printer.WriteLine("Price : " & Label24.Text.Trim)
            End If

            printer.Dispose()
            printer.Close()

        Catch ex As Exception

        End Try

        Try
            Dim printer As Object
            Const myChar As Char = ChrW(12)
            printer = New SerialPort("COM6", 9600, Parity.None, 8, StopBits.One)
            printer.Open()

            printer.Write(Convert.ToString(myChar))
            If Label24.Text.Trim = "" Then
                printer.WriteLine("Welocme Customer")
            Else
                printer.WriteLine("Price : " & Label24.Text.Trim)
            End If

            printer.Dispose()
            printer.Close()

        Catch ex As Exception

        End Try

    End Sub


    Private Sub ToolStripComboBox4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox4.SelectedIndexChanged

        Try
            ' Rows are sorted by sdef ascending, and the last row is used, so when several rows
            ' match, the one with the highest sdef decides the value.
            strSQL2 = "select * from stores1 where sname=@sname order by sdef asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", ToolStripComboBox4.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 is the index of the last row and is -1 when nothing matches; in that case
            ' ToolStripComboBox5 is left unchanged.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ToolStripComboBox5.Text = data_row2.Item("sname1")

                Dim customerid = ToolStripComboBox4.Text

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="DorroRio - A5120")
        End Try


    End Sub

    Private Sub ToolStripComboBox5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox5.SelectedIndexChanged

        Try
            ' Reverse of the lookup above: finds the sname1 entry and copies its sname into
            ' ToolStripComboBox4, again from the row with the highest sdef.
            strSQL2 = "select * from stores1 where sname1=@sname1 order by sdef asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@sname1", ToolStripComboBox5.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ToolStripComboBox4.Text = data_row2.Item("sname")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="DorroRio - A5121")
        End Try


    End Sub

    Private Sub ToolStripMenuItem88_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem88.Click
        ' Shows the batch-update panel above other controls; ButtonX14 on it runs the update and
        ' hides it again.
        GroupPanel1.Visible = True
        GroupPanel1.BringToFront()

    End Sub

    Private Sub ButtonX14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX14.Click
        ' The button stays disabled while the whole batch runs, so a second click can't start an
        ' overlapping run.
        ButtonX14.Enabled = False

        ' Calls the Process3_Exited handler directly to run the batch update on demand.
        Call Process3_Exited(sender, e)

        GroupPanel1.Visible = False
        GroupPanel1.SendToBack()

        ButtonX14.Enabled = True

    End Sub

    Private Sub Process3_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process3.Exited
        Try


            ' Every query keeps only rows with bill45 = '1' and bill31 = '2'. RadioButton2 takes
            ' all invoices, RadioButton5 takes an invoice-number range in one store, and
            ' RadioButton6 takes a date range. If none is checked, strSQL41 keeps whatever it held
            ' before.
            Try

                If RadioButton2.Checked = True Then
                    If ComboBox1.Text = "كل الفروع" Then
                        strSQL41 = "select * from bill2 where bill45 = '1' and bill31='2' order by bdate,bnumber"
                    Else
                        strSQL41 = "select * from bill2 where bill40 = @branch and bill45 = '1' and bill31='2' order by bdate,bnumber"
                    End If
                ElseIf RadioButton5.Checked = True Then
                    ' Val returns 0 for empty or non-numeric text, so both bounds must be positive
                    ' numbers; otherwise the handler ends with no message, although the Finally
                    ' block still resets msg1_67.
                    If Val(TextBox15.Text.Trim) <= 0 Or Val(TextBox16.Text.Trim) <= 0 Then
                        Exit Sub
                    End If
                    Dim t1, t2 As String
                    ' Both bounds are zero-padded to eight characters so that the text comparison
                    ' on bnumber follows numeric order; for example, 42 becomes "00000042".
                    t1 = Decod(Val(TextBox15.Text.Trim))
                    t2 = Decod(Val(TextBox16.Text.Trim))


                    strSQL41 = "select * from bill2 where bill40 = @store and bnumber >= '" & t1 & "' and bnumber <= '" & t2 & "' and bill45 = '1' and bill31='2' order by bnumber"

                ElseIf RadioButton6.Checked = True Then
                    Dim d1, d2 As String

                    ' Dates are formatted as yyyy/MM/dd text, so the range test on bdate compares
                    ' strings in year, month, day order.
                    d1 = Format(DateTimePicker2.Value, "yyyy/MM/dd")
                    d2 = Format(DateTimePicker3.Value, "yyyy/MM/dd")

                    If ComboBox1.Text = "كل الفروع" Then
                        strSQL41 = "select * from bill2 where bdate >= '" & d1 & "' and bdate <= '" & d2 & "' and bill45 = '1' and bill31='2' order by bdate,bnumber"
                    Else
                        strSQL41 = "select * from bill2 where bdate >= '" & d1 & "' and bdate <= '" & d2 & "' and bill40 = @branch and bill45 = '1' and bill31='2' order by bdate,bnumber"

                    End If
                End If

                data_adapter41 = New SqlClient.SqlDataAdapter(strSQL41, CSUD)
                ' Both parameters are always supplied, so whichever placeholder the chosen query
                ' contains, @branch or @store, is bound.
                data_adapter41.SelectCommand.Parameters.AddWithValue("@branch", ComboBox1.Text)
                data_adapter41.SelectCommand.Parameters.AddWithValue("@store", ToolStripComboBox1.Text)
                data_set41 = New DataSet
                data_adapter41.Fill(data_set41)
                kk41 = data_set41.Tables(0).Rows.Count - 1
                ' For each invoice, the store and number are loaded into the form and
                ' TextBox4_Leave is called. DoEvents lets the UI update before Label34_Click runs
                ' with msg1_67 set to 5.
                For kkk41 = 0 To kk41
                    data_row41 = data_set41.Tables(0).Rows(kkk41)
                    ToolStripComboBox1.Text = data_row41.Item("bill40")
                    TextBox4.Text = Val(data_row41.Item("bnumber"))
                    TextBox4_Leave(sender, e)
                    Application.DoEvents()
                    msg1_67 = 5
                    Call Label34_Click(sender, e)
                Next
                ' Shown after the loop even when no rows matched.
                MsgBox("تمت عملية تعديل كل الفواتير", vbInformation + vbMsgBoxRight, Title:="تنبيه")

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="DorroRio - A4388")

            Finally

                ' Puts msg1_67 back to 1 whether the loop finished, failed or exited early.
                msg1_67 = 1

            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="DorroRio - A4586")

        End Try

    End Sub

    ''' <summary>
    ''' Pads a number with leading zeros to eight characters; for example, 1234 becomes "00001234".
    ''' Numbers of eight or more digits pass through unchanged. No return type is declared, so the
    ''' result is an Object, and it stays Nothing if an exception is caught.
    ''' </summary>
    Function Decod(ByVal t1 As Integer)
        Try

            Dim t3 As String

            ' A negative value also falls into this branch, so -5 becomes "0000000-5".
            If t1 <= 9 Then
                t3 = "0000000" & t1
            ElseIf t1 <= 99 Then
                t3 = "000000" & t1
            ElseIf t1 <= 999 Then
                t3 = "00000" & t1
            ElseIf t1 <= 9999 Then
                t3 = "0000" & t1
            ElseIf t1 <= 99999 Then
                t3 = "000" & t1
            ElseIf t1 <= 999999 Then
                t3 = "00" & t1
            ElseIf t1 <= 9999999 Then
                t3 = "0" & t1

            Else
                t3 = t1
            End If

            Decod = t3

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="DorroRio - A5116")
        End Try

    End Function

    Private Sub Form37_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Try

            ' Centers each panel in the form. The / operator gives a Double, which is converted to
            ' Integer when the Point is built.
            PanelEx5.Location = New Point(Me.Width / 2 - PanelEx5.Width / 2, Me.Height / 2 - PanelEx5.Height / 2)
            PanelEx8.Location = New Point(Me.Width / 2 - PanelEx8.Width / 2, Me.Height / 2 - PanelEx8.Height / 2)
            GroupBox23.Location = New Point(Me.Width / 2 - GroupBox23.Width / 2, Me.Height / 2 - GroupBox23.Height / 2)
            ' The picture is centered in TabControlPanel1 rather than in the form, then moved 50
            ' px to the left.
            PictureBox1.Location = New Point(TabControlPanel1.Width / 2 - PictureBox1.Width / 2 - 50, TabControlPanel1.Height / 2 - PictureBox1.Height / 2)
            GroupBox1.Location = New Point(Me.Width / 2 - GroupBox1.Width / 2, Me.Height / 2 - GroupBox1.Height / 2)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Label3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.TextChanged
        ' bas764 chooses the routine: "0" calls qr02, and any other value calls qr01.
        If bas764 = "0" Then
            Call qr02()
        Else
            Call qr01()
        End If
    End Sub

    Private Sub GroupPanel2_MouseMove(sender As Object, e As MouseEventArgs) Handles GroupPanel2.MouseMove

        ' With no button held, the position just stored cancels out, so the panel stays put. While
        ' a button is held, the panel moves by how far the cursor has travelled from the last
        ' position stored.
        If e.Button = Windows.Forms.MouseButtons.None Then
            ae = e.X      ' if button not pressed store mouse x y value to store old value
            af = e.Y
            GroupPanel2.Left += e.X - ae
            GroupPanel2.Top += e.Y - af
            Application.DoEvents()
        Else
            GroupPanel2.Left += e.X - ae
            GroupPanel2.Top += e.Y - af
        End If

    End Sub

    Private Sub Label82_Click(sender As Object, e As EventArgs) Handles Label82.Click
        Try

            ' Marks Label82 as the selected choice and returns Label83 and Label84 to the
            ' unselected look.
            Label82.BackColor = Color.Salmon
            Label82.BorderStyle = BorderStyle.FixedSingle
            Label83.BackColor = Color.Bisque
            Label83.BorderStyle = BorderStyle.None
            Label84.BackColor = Color.Bisque
            Label84.BorderStyle = BorderStyle.None

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="DorroRio - A5595")
        End Try

    End Sub


End Class
