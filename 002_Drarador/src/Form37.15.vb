' Computes how many units of an item its component stock allows, fills the store and cash-account
' drop-downs, and runs an on-screen digit keypad that commits a payment. chk_tajmeee reads
' drarador009 and treetable1 through adapter, dataset and row fields that are declared outside
' these methods. ToolStripCombo4 and ToolStripCombo6 close the form when the table they read is
' empty. Button11 moves the keypad number from Label25 into TextBox5, sets pross01 to 1, calls
' tut, then writes Label20 to serial ports COM2 through COM8. pross01 gates the underpayment
' warning in TextBox5_Leave, and edits to TextBox5 or TextBox2 call tut.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Drawing.Image
Imports System.Drawing.Drawing2D
Imports System.Math
Partial Public Class Form37
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns how many bundles of item t1 the component stock can make: the smallest
    ''' stock/per-bundle ratio over its drarador009 rows. Example: component A has 10 in stock and
    ''' needs 3, so 3.33; B has 20 and needs 4, so 5; the result is 3.33. If any step throws, the
    ''' message is shown and the function returns Nothing.
    ''' </summary>
    Public Function chk_tajmeee(t1 As String)
        ' taj holds the result and m22 the smallest ratio so far; m35 stays 1 until the first
        ' component with stock seeds them, then becomes 2.
        Dim taj As Decimal = 0
        Dim m1 As Decimal
        Dim m35 As Integer
        Dim m3 As Decimal
        Dim m2 As Decimal
        Dim m22 As Decimal
        m35 = 1
        Try
            strSQL46 = "select * from drarador009 where taa03 = @taa03"
            data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
            ' A Nothing item id is sent as an empty string, so only rows whose taa03 is empty can
            ' match.
            data_adapter46.SelectCommand.Parameters.AddWithValue("@taa03", If(t1, ""))
            data_set46 = New DataSet
            data_adapter46.Fill(data_set46)
            kk46 = (data_set46.Tables(0).Rows.Count) - 1
            If kk46 >= 0 Then
                For kk3 = 0 To kk46
                    data_row46 = data_set46.Tables(0).Rows(kk3)
                    strSQL47 = "select * from treetable1 where mnumber = @mnumber"
                    data_adapter47 = New SqlDataAdapter(strSQL47, CSUD)
                    data_adapter47.SelectCommand.Parameters.AddWithValue("@mnumber", data_row46("taa04").ToString())
                    data_set47 = New DataSet
                    data_adapter47.Fill(data_set47)
                    kk47 = (data_set47.Tables(0).Rows.Count) - 1
                    If kk47 >= 0 Then
                        ' When several treetable1 rows share the mnumber, only the last one
                        ' returned is used.
                        data_row47 = data_set47.Tables(0).Rows(kk47)
                        ' trem34 is converted to the unit named in taa07: used as is for unite1,
                        ' divided by sub1 for unite2, by sub2 for unite3. Example: trem34 = 24,
                        ' taa07 matches unite2 and sub1 = 12, so m1 = 2. A zero or negative
                        ' divisor yields 0.
                        If data_row46("taa07") = data_row47("unite1") Then
                            m1 = CDec(data_row47("trem34"))
                            ' Format with countn returns a string that is converted back to
                            ' Decimal, so m1 is rounded to the precision countn gives.
                            m1 = Format(m1, countn)
                        ElseIf data_row46("taa07") = data_row47("unite2") Then
                            If data_row47("sub1") > 0 Then
                                m1 = CDec(data_row47("trem34") / data_row47("sub1"))
                                m1 = Format(m1, countn)
                            Else
                                m1 = 0
                            End If
                        ElseIf data_row46("taa07") = data_row47("unite3") Then
                            If data_row47("sub2") > 0 Then
                                m1 = CDec(data_row47("trem34") / data_row47("sub2"))
                                m1 = Format(m1, countn)
                            Else
                                m1 = 0
                            End If
                        End If
                    Else
                        ' A component missing from treetable1 counts as having no stock.
                        m1 = 0
                    End If
                    If m1 > 0 Then
                        If m35 = 1 Then
                            ' Example: m1 = 2 and taa06 = 0.5 gives m3 = 4 units for this
                            ' component; the first component with stock seeds both the minimum and
                            ' the result.
                            m3 = CDec(m1 / data_row46("taa06"))
                            m3 = Format(m3, countn)
                            m22 = m3
                            taj = m3
                            m35 = 2
                        ElseIf m35 = 2 Then
                            m3 = CDec(m1 / data_row46("taa06"))
                            m3 = Format(m3, countn)
                            If m3 < m22 Then
                                m22 = m3
                                taj = m3
                            End If
                            m35 = 2
                        End If
                        '===========================
                    Else
                        ' A component with no stock forces the result to 0. Because m22 becomes 0
                        ' and a later positive ratio is kept only when smaller, the result stays 0
                        ' for the rest of the loop.
                        taj = 0
                        m22 = 0
                        m35 = 2
                    End If
                Next
            Else
                ' An item with no drarador009 rows yields 0.
                taj = 0
            End If
            Return taj
        Catch a1 As Exception
            MsgBox(a1.Message, MsgBoxStyle.Exclamation, "DorroRio - A4740")
        End Try
    End Function

    Public Sub ToolStripCombo4()
        Dim j1 As Integer
        Try
            ' Both lists are cleared before the refill so repeated calls do not duplicate entries.
            ' They are filled together, so the same index in each belongs to the same store row.
            ToolStripComboBox4.Items.Clear()
            ToolStripComboBox5.Items.Clear()
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = (data_set2.Tables(0).Rows.Count) - 1
            ' With no stores, the form closes and Form62 opens with stor set to "1"; nothing below
            ' runs.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Dim stores_form As New Form62                    ' مستودعات
                Me.Close()
                stor = "1"
                stores_form.Show()
                Exit Sub
            End If
            j1 = 0
            ' The upper bound is read once when the loop starts, so reusing kk2 as the counter
            ' still visits every row.
            For kk2 = j1 To kk2
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ToolStripComboBox4.Items.Add(data_row2("sname"))
                ToolStripComboBox5.Items.Add(data_row2("sname1"))
                ' When bas187 is empty, the first store in sdef order becomes the default.
                ' Otherwise the row whose sname equals bas187 is used. If bas187 matches no row,
                ' stor1 and stor2 keep their previous values.
                If kk2 = 0 And bas187 = "" Then
                    stor1 = data_row2("sname")
                    stor2 = data_row2("sname1")
                ElseIf data_row2("sname") = bas187 Then
                    stor1 = bas187
                    stor2 = data_row2("sname1")
                End If
            Next kk2
            ToolStripComboBox4.Text = stor1
            ToolStripComboBox5.Text = stor2
        Catch b As Exception
            MsgBox(b.Message, MsgBoxStyle.Exclamation, "DorroRio - A4877")
        End Try
    End Sub




    Public Sub ToolStripCombo6()
        Dim j1 As Integer
        Try
            ToolStripComboBox6.Items.Clear()
            ComboBox18.Items.Clear()
            ' Only accounts with trea21 = '1' are listed, ordered by fraction, and both combos
            ' receive the same acom values.
            strSQL4 = "select * from treetable where trea21 = '1' order by fraction asc"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = (data_set4.Tables(0).Rows.Count) - 1
            ' Without such accounts the form closes after the notice and no selection is made.
            If kk4 < 0 Then
                MsgBox("الرجاء التأكد من وجود حسابات نقدية في دليل الحسابات", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Me.Close()
                Exit Sub
            End If
            j1 = 0
            For kk4 = j1 To kk4
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ToolStripComboBox6.Items.Add(data_row4("acom"))
                ComboBox18.Items.Add(data_row4("acom"))
            Next kk4
            ToolStripComboBox6.Text = bas162
            ComboBox18.Text = bas162
        Catch b As Exception
            MsgBox(b.Message, MsgBoxStyle.Exclamation, "DorroRio - A4686")
        End Try
    End Sub


    ''' <summary>
    ''' Each digit button appends its digit to Label25, so pressing 1, 2, 5 builds "125". Button10
    ''' clears it and Button11 commits it.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Label25.Text = Label25.Text & 1
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Label25.Text = Label25.Text & 2
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Label25.Text = Label25.Text & 3
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Label25.Text = Label25.Text & 4
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Label25.Text = Label25.Text & 5
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Label25.Text = Label25.Text & 6
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Label25.Text = Label25.Text & 7
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Label25.Text = Label25.Text & 8
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Label25.Text = Label25.Text & 9
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Label25.Text = Label25.Text & 0
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)
        ' A blank label leaves TextBox5 unchanged, so a payment typed directly is kept. Assigning
        ' TextBox5.Text raises TextChanged, which already calls tut; tut runs again after pross01
        ' is set to 1.
        If Label25.Text.Trim <> "" Then
            TextBox5.Text = Label25.Text
            Label25.Text = ""
        End If
        pross01 = 1
        tut()
        Try
            ' Each port has its own Try with an empty Catch, so an absent or busy port is skipped
            ' silently and the remaining ports are still tried. Character 12 (form feed) is
            ' written before the change line.
            Using my_port As New System.IO.Ports.SerialPort("COM2", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            my_port.Open()
            my_port.Write(Convert.ToString(Chr(12)))
            ' The displays get Label20 as recalculated above.
            my_port.WriteLine("Change : " & Label20.Text.Trim)
            my_port.Dispose()
            my_port.Close()
            End Using
        Catch ex As Exception
        End Try
        '===============================
        Try
            ' Same write as COM2, for the next port.
            Using my_port As New System.IO.Ports.SerialPort("COM3", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            my_port.Open()
            my_port.Write(Convert.ToString(Chr(12)))
            my_port.WriteLine("Change : " & Label20.Text.Trim)
            my_port.Dispose()
            my_port.Close()
            End Using
        Catch ex As Exception
        End Try
        '===============================
        Try
            Using my_port As New System.IO.Ports.SerialPort("COM4", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            my_port.Open()
            my_port.Write(Convert.ToString(Chr(12)))
            my_port.WriteLine("Change : " & Label20.Text.Trim)
            my_port.Dispose()
            my_port.Close()
            End Using
        Catch ex As Exception
        End Try
        '========================================================================
        Try
            Using my_port As New System.IO.Ports.SerialPort("COM5", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            my_port.Open()
            my_port.Write(Convert.ToString(Chr(12)))
            my_port.WriteLine("Change : " & Label20.Text.Trim)
            my_port.Dispose()
            my_port.Close()
            End Using
        Catch ex As Exception
        End Try
        '========================================================================
        Try
            Using my_port As New System.IO.Ports.SerialPort("COM6", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            my_port.Open()
            my_port.Write(Convert.ToString(Chr(12)))
            my_port.WriteLine("Change : " & Label20.Text.Trim)
            my_port.Dispose()
            my_port.Close()
            End Using
        Catch ex As Exception
        End Try
        '========================================================================
        Try
            Using my_port As New System.IO.Ports.SerialPort("COM7", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            my_port.Open()
            my_port.Write(Convert.ToString(Chr(12)))
            my_port.WriteLine("Change : " & Label20.Text.Trim)
            my_port.Dispose()
            my_port.Close()
            End Using
        Catch ex As Exception
        End Try
        '========================================================================
        Try
            ' COM8 is the last port tried; a failure here is ignored like the others.
            Using my_port As New System.IO.Ports.SerialPort("COM8", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            my_port.Open()
            my_port.Write(Convert.ToString(Chr(12)))
            my_port.WriteLine("Change : " & Label20.Text.Trim)
            my_port.Dispose()
            my_port.Close()
            End Using
        Catch ex As Exception
        End Try
        '========================================================================
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' Clears only the keypad buffer; TextBox5 keeps any value already committed.
        Label25.Text = ""
    End Sub

    Private Sub TextBox5_Leave(sender As Object, e As EventArgs) Handles TextBox5.Leave
        ' Val reads the leading number of the text and returns 0 for non-numeric text, so an empty
        ' payment against a positive Label13 triggers the warning. The check applies only after
        ' Button11 has set pross01 to 1.
        If pross01 = 1 AndAlso Val(TextBox5.Text.Trim) < Val(Label13.Text.Trim) Then
            My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
            MsgBox("الرجاء التحقق من دفعة الزبون لانها أصغر من رصيد الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        End If
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        ' Every edit to the payment, typed or committed from the keypad, runs tut again.
        tut()
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        ' Edits to TextBox2 also run tut, so both inputs keep the displayed totals recomputed.
        tut()
    End Sub

End Class
