Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Reporting.WinForms

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ' The open-table fields the department tickets read, as Form37 has them; this screen has no
    ' tables, so opeen_table stays empty and the tickets read the saved invoice.
    Dim order_t1 As String
    Public opeen_table As String


    ''' <summary>
    ''' Returns how many bundles of item t1 the component stock can make: the smallest
    ''' stock/per-bundle ratio over its drarador009 rows. Example: component A has 10 in stock and
    ''' needs 3, so 3.33; B has 20 and needs 4, so 5; the result is 3.33. If any step throws, the
    ''' message is shown and the function returns Nothing.
    ''' </summary>
    Public Function chk_tajmeee(t1 As String)
        Dim taj As Decimal = 0
        Dim m1 As Decimal
        Dim m35 As Integer
        Dim m3 As Decimal
        Dim m2 As Decimal
        Dim m22 As Decimal
        ' m35 = 1 means no component has been counted yet; once it is 2, m22 holds the smallest
        ' ratio so far.
        m35 = 1
        Try
            strSQL46 = "select * from drarador009 where taa03 = @taa03"
            data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
            data_adapter46.SelectCommand.Parameters.AddWithValue("@taa03", If(t1, ""))
            data_set46 = New DataSet
            data_adapter46.Fill(data_set46)
            ' With no component rows for t1, the result is 0.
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
                        ' If several treetable1 rows share the mnumber, the last one is used.
                        data_row47 = data_set47.Tables(0).Rows(kk47)
                        If data_row46("taa07") = data_row47("unite1") Then
                            m1 = CDec(data_row47("trem34"))
                            ' Format returns text in the countn pattern, and the assignment
                            ' converts it back, so the stock is rounded before the division and
                            ' the comparisons.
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
                        ' A component with no treetable1 row counts as zero stock.
                        m1 = 0
                    End If
                    If m1 > 0 Then
                        If m35 = 1 Then
                            ' taa06 is the quantity of this component per bundle. A value of zero
                            ' makes the division fail, which lands in the Catch.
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
                        ' A component with no stock sets the result to 0.
                        taj = 0
                        m22 = 0
                        m35 = 2
                    End If
                Next
            Else
                taj = 0
            End If
            Return taj
        Catch a1 As Exception
            MsgBox(a1.Message, MsgBoxStyle.Exclamation, "DorroRio - A4740")
        End Try
    End Function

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
        ' Sends the change to every customer display port, COM2 through COM8. Each port has its
        ' own Try so that an absent or busy port is skipped without stopping the rest, and errors
        ' are ignored.
        My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)
        If Label25.Text.Trim <> "" Then
            ' Setting TextBox5.Text raises TextChanged, which runs tut(). The call below also runs
            ' it when nothing was keyed.
            TextBox5.Text = Label25.Text
            Label25.Text = ""
        End If
        ' This turns on the underpayment warning in TextBox5_Leave.
        pross01 = 1
        tut()
        Try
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
        Label25.Text = ""
    End Sub

    Private Sub TextBox5_Leave(sender As Object, e As EventArgs) Handles TextBox5.Leave
        ' Val reads non-numeric text as 0, so a blank payment counts as less than any positive
        ' invoice balance.
        If pross01 = 1 AndAlso Val(TextBox5.Text.Trim) < Val(Label13.Text.Trim) Then
            My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
            MsgBox("الرجاء التحقق من دفعة الزبون لانها أصغر من رصيد الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        End If
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        tut()
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        tut()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Try

            ' Each port is opened in its own Try, so a missing or busy port is skipped silently
            ' and the remaining ports are still written to.
            Using serialPort As New SerialPort("COM2", 9600, Parity.None, 8, StopBits.One)
            serialPort.Open()
            ' Each display is sent control character &HC before the amount lines.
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

        ' The pending note is applied only when one exists, then cleared so it is not applied to a
        ' later row.
        If Label25.Text.Trim <> "" AndAlso i >= 0 Then
            DataGridView1.Rows(i).Cells("Column3").Value = Label25.Text
            Label25.Text = ""
            TextBox1.Text = ""
            TextBox1.Select()
            TextBox1.Focus()
        End If

        pross01 = 2
        tut()

        ' pp1 is joined directly to the file name, so it must end with a path separator.
        ' Background play does not block the form.
        My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)

        ' Focus returns to TextBox5 with its text selected, so the next entry replaces it.
        TextBox5.Select()
        TextBox5.Focus()
        TextBox5.SelectAll()
    End Sub

    Private Sub Label34_Click(sender As Object, e As EventArgs) Handles Label34.Click
        Try
            If ToolStripComboBox1.Text.Trim = "" Or ToolStripComboBox2.Text.Trim = "" Then
                MsgBox("لا يوجد لديك فرع افتراضي الرجاء ضبط خيارات الفواتير", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                ' Execution continues after Me.Close, so Process2_Exited still runs.
                Me.Close()
            End If

            Process2_Exited(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills ListbX with each distinct Column5 printer once, taking Column6 and Column11 from the
    ''' first row naming it. print_i ends as the count, e.g. rows A, A, B, A give A and B with
    ''' print_i = 2.
    ''' </summary>
    Sub chk_printer()
        Dim pr1 As String
        Try
            ListbX.Items.Clear()
            print_i = 0
            Dim name As String

            ' cr11 is an inclusive last row index and must not exceed Rows.Count - 1.
            For j = 0 To cr11


                ' An empty cell throws here; the Catch shows the message and leaves the list
                ' partly filled.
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

                        ' pr1 skips the search when consecutive rows share a printer; otherwise
                        ' the list is scanned.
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

    ''' <summary>
    ''' Steps back one invoice and never goes below 1. For example, "5" becomes "4", while "1", "0"
    ''' or non-numeric text becomes "1".
    ''' </summary>
    Private Sub Label58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label58.Click
        If Val(TextBox4.Text.Trim) - 1 > 0 Then
            TextBox4.Text = Val(TextBox4.Text.Trim) - 1
            btm = 1
        Else
            TextBox4.Text = "1"
            btm = 1
        End If

        ' Reuses the TextBox4 Leave handler so stepping follows the same path as typing a number
        ' and leaving the box.
        Call TextBox4_Leave(sender, e)
    End Sub

    Private Sub Label61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label61.Click
        ' Highest bnumber only, so kk1 ends up as 0 for one row or -1 for an empty table.
        strSQL1 = "select top 1 * from bill2 order by bnumber DESC"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1("bnumber"))
        Else
            ' With no saved invoices, "1" is the upper limit.
            lastID = "1"
        End If
        ' Clamps at the newest invoice. With newest 120, box 119 or 120 gives 120, and box 50
        ' gives 51.
        If Val(TextBox4.Text.Trim) + 1 >= lastID Then
            TextBox4.Text = lastID
            btm = 2
        Else
            TextBox4.Text = Val(TextBox4.Text.Trim) + 1
            btm = 2
        End If

        Call TextBox4_Leave(sender, e)
    End Sub

    Private Sub Label37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label37.Click

        Try

            ' Returns silently before the permission check, so no message appears when bill_num1
            ' is below 1.
            If Val(bill_num1) < 1 Then
                Exit Sub
            End If
            If uc5 <> 1 Then
                MsgBox("عذراً لاتملك صلاحية طباعة هذه الفاتورة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If

            ' qr02 or qr01 runs before the dialog, even if printing is then cancelled.
            If bas764 = "0" Then
                Call qr02()
            Else
                Call qr01()
            End If

            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If bas16 = 0 Then
                    If bas585 = "2" Then
                        ' Here the chosen printer is applied only when bas575 is non-empty.
                        ' Otherwise the document's own printer settings are used.
                        If bas575 <> "" Then
                            PrintDocument10.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                            PrintDocument10.Print()
                        Else
                            PrintDocument10.Print()
                        End If
                    Else
                        If bas575 <> "" Then
                            PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                            PrintDocument1.Print()
                        Else
                            PrintDocument1.Print()
                        End If
                    End If

                Else

                    ' A bas585 value other than "", "1" or "2" prints nothing.
                    If bas585 = "" Then
                        PrintDocument2.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                        PrintDocument2.Print()
                    ElseIf bas585 = "1" Then
                        PrintDocument6.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                        PrintDocument6.Print()

                    ElseIf bas585 = "2" Then

                        If bas653 = "1" Then
                            PrintDocument11.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                            PrintDocument11.Print()
                        Else
                            PrintDocument7.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                            PrintDocument7.Print()
                        End If

                    End If
                End If

            End If

        Catch ex As Exception
            ' Any exception is shown to the user and not rethrown.
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A3072")
        End Try
    End Sub

    Private Sub DataGridView1_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        ' Row numbers and colours are rebuilt after every removal so they stay sequential.
        tut()
        AutoNumberDataGridRows(DataGridView1)
        coloring_rows_DataGridView(DataGridView1)
    End Sub

    ''' <summary>
    ''' Draws the whole ticket on one page in millimetre units: title, heading, order number, type
    ''' icon, customer details, cashier and order type, table and section, payment and invoice
    ''' number, date and item count, then the item table. HasMorePages is never set, so the ticket
    ''' always ends on this page.
    ''' </summary>
    Private Sub PrintDocument4_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument4.PrintPage



        Try

            Dim sf As New StringFormat

            sf.Alignment = StringAlignment.Center

            Dim intX As Integer

            Dim intX1 As Integer

            Dim intY As Integer

            Dim str As String

            Dim ii As Integer

            Dim width As Integer

            Dim diff As Integer

            Dim kk As Decimal

            Dim result As Integer

            With e.Graphics

                .PageUnit = GraphicsUnit.Millimeter

            End With

            With e.Graphics

                .PageUnit = GraphicsUnit.Millimeter

            End With

            ii = 1

            intX1 = 0

            ' Item table row height in millimetres. CInt rounds it to a whole number, so
            ' fractional settings are lost.
            diff = CInt(bas217)

            strSQL21 = "select * from bill2 where bnumber = @bnumber and bill31 = 1 and bill40 = @bill40 and bname = @bname "

            data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)

            ' Each If(..., "") turns Nothing into an empty string so the parameter always has a
            ' value. An unset bill number or user then simply matches no rows.
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", If(bill_num1, ""))

            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)

            data_adapter21.SelectCommand.Parameters.AddWithValue("@bname", If(user_name, ""))

            data_set21 = New DataSet

            data_adapter21.Fill(data_set21)

            ' Index of the last row, not the row count. It is -1 when nothing matched.
            kk21 = data_set21.Tables(0).Rows.Count - 1

            ' With no rows the handler returns before drawing anything, so a blank page is still
            ' emitted.
            If kk21 < 0 Then

                Exit Sub

            End If

            ' Fixed upper bound for the item loop below.
            Dim LL As Integer = kk21

            data_row21 = data_set21.Tables(0).Rows(0)

            intY = ii

            ' The shop title is printed only when bas218 is non-empty. bas228 = "1" chooses bold.
            ' The 11 mm advance is the 10 mm title box plus a 1 mm gap.
            If bas218 <> "" Then

                Dim font_title As New Font(bas226, CSng(bas227), FontStyle.Bold, GraphicsUnit.Point)

                Dim font_another_title As New Font(bas226, CSng(bas227), FontStyle.Regular, GraphicsUnit.Point)

                Dim sf_title As New StringFormat

                sf_title.Alignment = StringAlignment.Center

                If bas228 = "1" Then

                    e.Graphics.DrawString(bas218, font_title, Brushes.Black, New RectangleF(2.5, CSng(intY), 70, 10), sf_title)

                Else

                    e.Graphics.DrawString(bas218, font_another_title, Brushes.Black, New RectangleF(2.5, CSng(intY), 70, 10), sf_title)

                End If

                intY = intY + 11

            End If

            Dim font1 As New Font(bas229, CSng(bas230), FontStyle.Bold, GraphicsUnit.Point)

            Dim sf1 As New StringFormat

            sf1.Alignment = StringAlignment.Center

            e.Graphics.DrawString("فاتورة تسليم - Invoice check", font1, Brushes.Black, New RectangleF(2.5, CSng(intY), 70, 7), sf1)

            intY = intY + 7

            ' Val keeps only the leading numeric part, so "0042" prints as 42.
            str = Val(data_row21.Item("bill83"))

            Dim strTrans As String

            strTrans = "Order  " & str & "   طلب"

            Dim font222 As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)

            Dim sf222 As New StringFormat

            sf222.Alignment = StringAlignment.Center

            ' The frame is 8 mm high, but the text box and the advance are 10 mm, so the large 18
            ' pt number can extend below the frame.
            e.Graphics.DrawRectangle(New Pen(Color.Black, 0.25), New Rectangle(2, intY, 65, 8))

            e.Graphics.DrawString(strTrans, font222, Brushes.Black, New RectangleF(2, CSng(intY), 65, 10), sf222)

            intY = intY + 10

            'Table & hidden

            If bas583 = "" Or bas583 = "1" Then

                If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery" Then

                    e.Graphics.DrawImage(Me.PictureBox5.Image, 25, intY, 21, 17)

                ElseIf data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away" Then

                    e.Graphics.DrawImage(Me.PictureBox6.Image, 25, intY, 21, 17)

                ElseIf data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone" Then

                    e.Graphics.DrawImage(Me.PictureBox7.Image, 25, intY, 21, 17)

                ElseIf data_row21.Item("bill84") = "محلي افراد" Or data_row21.Item("bill84") = "Singles section" Then

                    ' For a singles order, the icon follows the section name. Any unrecognised
                    ' section falls back to the singles icon.
                    If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then

                        e.Graphics.DrawImage(Me.PictureBox4.Image, 25, intY, 21, 17)

                    ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then

                        e.Graphics.DrawImage(Me.PictureBox3.Image, 25, intY, 21, 17)

                    Else

                        e.Graphics.DrawImage(Me.PictureBox3.Image, 25, intY, 21, 17)

                    End If

                ElseIf data_row21.Item("bill84") = "محلي عوائل" Or data_row21.Item("bill84") = "Family section" Then

                    e.Graphics.DrawImage(Me.PictureBox4.Image, 25, intY, 21, 17)

                End If

                intY = intY + 17

            End If

            ' Phone, customer name and address appear only for delivery and phone orders.
            If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Delivery" Or data_row21.Item("bill84") = "Phone" Then

                str = data_row21.Item("bill58")

                ' Val strips leading zeros and anything after the digits, then one "0" is put
                ' back. For example, "0501234567" becomes 501234567 and prints as "0501234567".
                If str <> "" Then str = "0" & Val(str)

                Dim font3 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf3 As New StringFormat

                sf3.Alignment = StringAlignment.Center

                e.Graphics.DrawString(str, font3, Brushes.Black, New RectangleF(0, intY, 27, 8), sf3)

                str = ":الجوال"

                Dim font3A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf3A As New StringFormat

                sf3A.Alignment = StringAlignment.Far

                e.Graphics.DrawString(str, font3A, Brushes.Black, New RectangleF(20, intY, 15, 8), sf3A)

                str = data_row21.Item("bill59")

                Dim font4 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf4 As New StringFormat

                sf4.Alignment = StringAlignment.Far

                e.Graphics.DrawString(str, font4, Brushes.Black, New RectangleF(30, intY, 30, 8), sf4)

                str = ":العميل"

                Dim font4A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf4A As New StringFormat

                sf4A.Alignment = StringAlignment.Far

                e.Graphics.DrawString(str, font4A, Brushes.Black, New RectangleF(55, intY, 15, 8), sf4A)

                intY = intY + 6

                str = data_row21.Item("bill92")

                ' Addresses longer than 70 characters get an 18 mm box instead of 12 mm. The text
                ' wraps inside a 56 mm width.
                If str.Length > 70 Then

                    Dim font5 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                    Dim sf5 As New StringFormat

                    sf5.Alignment = StringAlignment.Far

                    e.Graphics.DrawString(str, font5, Brushes.Black, New RectangleF(2, intY, 56, 18), sf5)

                    str = ":العنوان"

                    Dim font5A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                    Dim sf5A As New StringFormat

                    sf5A.Alignment = StringAlignment.Center

                    e.Graphics.DrawString(str, font5A, Brushes.Black, New RectangleF(57, intY, 15, 18), sf5A)

                    intY = intY + 18

                Else

                    Dim font5 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                    Dim sf5 As New StringFormat

                    sf5.Alignment = StringAlignment.Far

                    e.Graphics.DrawString(str, font5, Brushes.Black, New RectangleF(2, intY, 56, 12), sf5)

                    str = ":العنوان"

                    Dim font5A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                    Dim sf5A As New StringFormat

                    sf5A.Alignment = StringAlignment.Center

                    e.Graphics.DrawString(str, font5A, Brushes.Black, New RectangleF(57, intY, 15, 12), sf5A)

                    intY = intY + 12

                End If

            End If

            ' Cashier and order type share one 6 mm line.
            str = data_row21.Item("bname")

            Dim font6 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

            Dim sf6 As New StringFormat

            sf6.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font6, Brushes.Black, New RectangleF(0, intY, 30, 6), sf6)

            str = ":كاشير"

            Dim font6A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

            Dim sf6A As New StringFormat

            sf6A.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font6A, Brushes.Black, New RectangleF(22, intY, 15, 6), sf6A)

            str = data_row21.Item("bill84")

            Dim font7 As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)

            Dim sf7 As New StringFormat

            sf7.Alignment = StringAlignment.Far

            e.Graphics.DrawString(str, font7, Brushes.Black, New RectangleF(33, intY, 19, 6), sf7)

            str = ":نوع الطلب"

            Dim font7A As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)

            Dim sf7A As New StringFormat

            sf7A.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font7A, Brushes.Black, New RectangleF(51, intY, 20, 6), sf7A)

            intY = intY + 6

            ' The table and section line appears only for the dine-in order type, in Arabic or
            ' English. It adds a 2 mm gap after it.
            If data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then

                str = Val(data_row21.Item("bill94"))

                Dim font8 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf8 As New StringFormat

                sf8.Alignment = StringAlignment.Center

                e.Graphics.DrawString(str, font8, Brushes.Black, New RectangleF(0, intY, 30, 6), sf8)

                str = ":الطاولة"

                str = ":الجلسة"

                Dim font8A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf8A As New StringFormat

                sf8A.Alignment = StringAlignment.Center

                e.Graphics.DrawString(str, font8A, Brushes.Black, New RectangleF(24, intY, 15, 6), sf8A)

                str = data_row21.Item("bill95")

                Dim font9 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf9 As New StringFormat

                sf9.Alignment = StringAlignment.Far

                e.Graphics.DrawString(str, font9, Brushes.Black, New RectangleF(35, intY, 16, 6), sf9)

                str = ":اسم القسم"

                Dim font9A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf9A As New StringFormat

                sf9A.Alignment = StringAlignment.Center

                e.Graphics.DrawString(str, font9A, Brushes.Black, New RectangleF(50, intY, 20, 6), sf9A)

                intY = intY + 6 + 2

            End If

            str = data_row21.Item("payway")

            Dim font10 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            Dim sf10 As New StringFormat

            sf10.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font10, Brushes.Black, New RectangleF(5, intY, 15, 6), sf10)

            str = ":الدفع"

            Dim sf10A As New StringFormat

            sf10A.Alignment = StringAlignment.Center

            Dim font10A As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            e.Graphics.DrawString(str, font10A, Brushes.Black, New RectangleF(20, intY, 10, 6), sf10A)

            str = Val(data_row21.Item("bnumber"))

            Dim font11 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            Dim sf11 As New StringFormat

            sf11.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font11, Brushes.Black, New RectangleF(30, intY, 20, 6), sf11)

            str = ":رقم الفاتورة"

            Dim font11A As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            Dim sf11A As New StringFormat

            sf11A.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font11A, Brushes.Black, New RectangleF(51, intY, 21, 6), sf11A)

            intY = intY + 6

            str = data_row21.Item("bill4")

            Dim font12 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            Dim sf12 As New StringFormat

            sf12.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font12, Brushes.Black, New RectangleF(0.5, CSng(intY), 12, 6), sf12)

            str = data_row21.Item("bdate")

            Dim font13 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            Dim sf13 As New StringFormat

            sf13.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font13, Brushes.Black, New RectangleF(12.5, CSng(intY), 23, 6), sf13)

            str = ":التاريخ"

            Dim font14 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            Dim sf14 As New StringFormat

            sf14.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font14, Brushes.Black, New RectangleF(33.5, CSng(intY), 11, 6), sf14)

            ' Counts rows, not the sum of quantities.
            str = (kk21 + 1)

            Dim font15 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

            Dim sf15 As New StringFormat

            sf15.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font15, Brushes.Black, New RectangleF(45, intY, 10, 6), sf15)

            str = ":عدد المواد"

            Dim font16 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

            Dim sf16 As New StringFormat

            sf16.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font16, Brushes.Black, New RectangleF(54, intY, 17, 6), sf16)

            intY = intY + 6

            ' font_x is the header style when borders are off. font_z is used for the header with
            ' borders, and for body cells when bas234 = "1". font_y is the regular body style.
            Dim font_x As New Font(bas232, CSng(bas233), FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)

            Dim font_y As New Font(bas232, CSng(bas233), FontStyle.Regular, GraphicsUnit.Point)

            Dim font_z As New Font(bas232, CSng(bas233), FontStyle.Bold, GraphicsUnit.Point)

            Dim sf_c As New StringFormat

            sf_c.Alignment = StringAlignment.Center

            ' Every row draws one table line. The first pass also draws the header above it.
            For jj As Integer = 0 To LL

                data_row21 = data_set21.Tables(0).Rows(jj)

                If jj = 0 Then

                    intY = intY

                    intX = intX1

                Else

                    intX = intX1

                    ' Each later row moves down by one row height plus the extra height the
                    ' previous row needed. result must be used here before it is recomputed below
                    ' for the current row.
                    intY = intY + diff + result

                    result = 0

                End If

                If jj = 0 Then

                    ' The quantity column exists only when bas197 = "1". Its width is bas210.
                    If bas197 = "1" Then

                        If close_lan = "1" Then

                            str = "كمية"

                        ElseIf close_lan = "2" Then

                            str = "ٍQuantity"

                        ElseIf close_lan = "3" Then

                            str = "كمية"

                        End If

                        width = CInt(bas210)

                        If bas204 = "1" Then

                            e.Graphics.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(intX, intY, width, diff))

                            e.Graphics.DrawString(str, font_z, Brushes.Black, New RectangleF(intX, intY + 1, width, diff), sf_c)

                        Else

                            e.Graphics.DrawString(str, font_x, Brushes.Black, New RectangleF(intX, intY + 1, width, diff), sf_c)

                        End If

                        intX = intX + width

                    End If

                    If bas193 = "1" Then

                        If close_lan = "1" Then

                            str = "اسم المادة"

                        ElseIf close_lan = "2" Then

                            str = "Item Name"

                        ElseIf close_lan = "3" Then

                            str = "اسم المادة"

                        End If

                        ' The name column width is the sum of three settings. The same sum is
                        ' repeated for the body cells and the wrap estimate, so all three must
                        ' stay in step.
                        width = Val(bas206) + Val(bas215) + Val(bas214)

                        If bas204 = "1" Then

                            e.Graphics.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(intX, intY, width, diff))

                            e.Graphics.DrawString(str, font_z, Brushes.Black, New RectangleF(intX, intY + 1, width, diff), sf_c)

                        Else

                            e.Graphics.DrawString(str, font_x, Brushes.Black, New RectangleF(intX, intY + 1, width, diff), sf_c)

                        End If

                        intX = intX + width

                    End If

                    ' Moves below the header so the first item row starts under it.
                    intY = intY + diff

                    Dim kk5 As Decimal = intX - intX1

                    intX = intX1

                End If

                Dim count_text_price As Integer

                ' Estimates the printed name width as 2 mm per character of the name that is
                ' printed: bill12 for close_lan "2", otherwise ppu1.
                count_text_price = CStr(If(close_lan = "2", data_row21.Item("bill12"), data_row21.Item("ppu1"))).Length * 2

                width = Val(bas206) + Val(bas215) + Val(bas214)

                ' Example: a width of 40 and a 30-character name give 60. 60 / 40 = 1.5, which
                ' rounds up to 2, so result = 2 × diff − diff. The row becomes two lines high. A
                ' zero width with a non-empty name makes the division overflow the Decimal, which
                ' ends in the Catch.
                Select Case count_text_price

                    Case Is > width


                        kk = count_text_price / width

                        kk = Math.Ceiling(kk)

                        If kk > 1 Then

                            result = (diff * kk) - diff

                        Else

                            result = 0

                        End If

                    Case Else

                        kk = 1

                        result = 0

                End Select

                If bas197 = "1" Then

                    str = data_row21.Item("amo")

                    width = bas210

                    ' bas204 = "1" draws cell borders with a pen width of bas239 millimetres. The
                    ' border includes the extra wrap height.
                    If bas204 = "1" Then

                        e.Graphics.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(intX, intY, width, diff + result))

                    End If

                    If bas234 = "1" Then

                        e.Graphics.DrawString(str, font_z, Brushes.Black, New RectangleF(intX, intY + 1, width, diff + result), sf_c)

                    Else

                        e.Graphics.DrawString(str, font_y, Brushes.Black, New RectangleF(intX, intY + 1, width, diff + result), sf_c)

                    End If

                    intX = intX + width

                End If

                If bas193 = "1" Then

                    ' close_lan "2" prints the English name bill12. "1" and "3" print ppu1.
                    If close_lan = "1" Then

                        str = data_row21.Item("ppu1")

                    ElseIf close_lan = "2" Then

                        str = data_row21.Item("bill12")

                    ElseIf close_lan = "3" Then

                        str = data_row21.Item("ppu1")

                    End If

                    width = Val(bas206) + Val(bas215) + Val(bas214)

                    If bas204 = "1" Then

                        e.Graphics.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(intX, intY, width, diff + result))

                    End If

                    If bas234 = "1" Then

                        e.Graphics.DrawString(str, font_z, Brushes.Black, New RectangleF(intX, intY + 1, width, diff + result), sf_c)

                    Else

                        e.Graphics.DrawString(str, font_y, Brushes.Black, New RectangleF(intX, intY + 1, width, diff + result), sf_c)

                    End If

                    intX = intX + width

                End If

            Next

        Catch ex As Exception

            ' Any failure stops drawing at that point and shows the message. Whatever was already
            ' drawn is still printed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4638")

        End Try

    End Sub

    ''' <summary>
    ''' Draws the whole ticket on one page. HasMorePages is never set, so a long item list does not
    ''' continue onto a second page. Coordinates are in millimetres, while every font is sized in
    ''' points.
    ''' </summary>
    Private Sub PrintDocument8_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument8.PrintPage

        Dim stringformat23 As New StringFormat()

        stringformat23.Alignment = StringAlignment.Center

        Dim long1, hait1 As Integer
        Dim x1 As Integer = 1
        Dim y1 As Integer = 0


        Dim Name_ As String
        Dim wi1 As Integer
        Dim kk6 As Integer

        Dim range1, sp As Integer

        Dim graphic As System.Drawing.Graphics = e.Graphics
        ' PageUnit is millimetres, so every rectangle and offset below is in mm. The fonts pass
        ' GraphicsUnit.Point, which keeps their sizes independent of the page unit.
        graphic.PageUnit = GraphicsUnit.Millimeter

        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        long1 = 1
        hait1 = 0
        ' range1, from bas217, is the height in mm of one text line in the item table.
        range1 = bas217
        ' Open tables are read from drarador47 and saved bills from bill2. For bill2 only rows with
        ' bill31 = 1 (as this screen saves them) are returned.
        If opeen_table = "open" Then
            strSQL21 = "select * from drarador47 where taa33 = @taa33 and taa24 = @taa24 and taa15 = @taa15 and taa25 = @taa25"
        Else
            strSQL21 = "select * from bill2 where bnumber = @bnumber and bill80 = @bill80 and bill31 = 1 and bill40=@bill40 "
        End If
        data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
        If opeen_table = "open" Then
            data_adapter21.SelectCommand.Parameters.AddWithValue("@taa33", ToolStripComboBox1.Text.Trim)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@taa24", Label42.Text)
            ' A Nothing value is replaced with an empty string so the parameter always carries a
            ' value. An empty string matches only rows whose column is empty.
            data_adapter21.SelectCommand.Parameters.AddWithValue("@taa15", If(depr_i1, ""))
            data_adapter21.SelectCommand.Parameters.AddWithValue("@taa25", If(order_t1, ""))
        Else
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", If(bill_num1, ""))
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill80", If(depr_i1, ""))
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
        End If
        data_set21 = New DataSet
        data_adapter21.Fill(data_set21)
        ' kk21 is -1 when no rows match. In that case nothing at all is drawn and the page prints
        ' blank.
        kk21 = data_set21.Tables(0).Rows.Count - 1

        If kk21 >= 0 Then

            ' The header fields are taken from the last returned row.
            data_row21 = data_set21.Tables(0).Rows(kk21)
            If opeen_table = "open" Then
                Name_ = data_row21.Item("taa23")
            Else
                ' Val keeps only the leading numeric part of the column, and Name_ then holds its
                ' text form.
                Name_ = Val(data_row21.Item("bill83"))
            End If
            Dim x9 As String = "Order  " & Name_ & "   " & "طلب"
            Dim myfont_old As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_old As New StringFormat()


            stringformat_old.Alignment = StringAlignment.Center

            graphic.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, 0.25), New Rectangle(2, long1, 65, 8))

            graphic.DrawString(x9, myfont_old, Brushes.Black, New RectangleF(2, long1, 65, 10), stringformat_old)

            long1 = long1 + 10

            If opeen_table = "open" Then
                ' The order-type icon is printed only when bas583 is empty or "1". Each type is
                ' matched against both its Arabic and its English label.
                If bas583 = "" Or bas583 = "1" Then

                    If data_row21.Item("taa22") = "توصيل" Or data_row21.Item("taa22") = "Delivery" Then


                        graphic.DrawImage(PictureBox5.Image, 25, long1, 21, 17)

                    ElseIf data_row21.Item("taa22") = "سفري" Or data_row21.Item("taa22") = "Take away" Then

                        graphic.DrawImage(PictureBox6.Image, 25, long1, 21, 17)
                    ElseIf data_row21.Item("taa22") = "هاتف" Or data_row21.Item("taa22") = "Phone" Then

                        graphic.DrawImage(PictureBox7.Image, 25, long1, 21, 17)
                    ElseIf data_row21.Item("taa22") = "محلي افراد" Or data_row21.Item("taa22") = "Singles section" Then

                        ' This reads the seating column bill95 from a drarador47 row, so the
                        ' open-table query must also return a bill95 column.
                        If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then

                            graphic.DrawImage(PictureBox4.Image, 25, long1, 21, 17)

                        ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then
                            graphic.DrawImage(PictureBox3.Image, 25, long1, 21, 17)

                        Else
                            graphic.DrawImage(PictureBox3.Image, 25, long1, 21, 17)


                        End If
                    ElseIf data_row21.Item("taa22") = "محلي عوائل" Or data_row21.Item("taa22") = "Family section" Then

                        graphic.DrawImage(PictureBox4.Image, 25, long1, 21, 17)
                    ElseIf data_row21.Item("taa22") = "طاولة" Or data_row21.Item("taa22") = "Table" Then

                        graphic.DrawImage(PictureBox3.Image, 25, long1, 21, 17)
                    End If

                    ' The 17 mm icon band is reserved even when the type matches no branch, which
                    ' leaves a blank gap on the ticket.
                    long1 = long1 + 17
                End If

            Else
                If bas583 = "" Or bas583 = "1" Then

                    If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery" Then


                        graphic.DrawImage(PictureBox5.Image, 25, long1, 21, 17)

                    ElseIf data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away" Then

                        graphic.DrawImage(PictureBox6.Image, 25, long1, 21, 17)
                    ElseIf data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone" Then

                        graphic.DrawImage(PictureBox7.Image, 25, long1, 21, 17)
                    ElseIf data_row21.Item("bill84") = "محلي افراد" Or data_row21.Item("bill84") = "Singles section" Then

                        If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then

                            graphic.DrawImage(PictureBox4.Image, 25, long1, 21, 17)

                        ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then
                            graphic.DrawImage(PictureBox3.Image, 25, long1, 21, 17)

                        Else
                            graphic.DrawImage(PictureBox3.Image, 25, long1, 21, 17)


                        End If
                    ElseIf data_row21.Item("bill84") = "محلي عوائل" Or data_row21.Item("bill84") = "Family section" Then

                        graphic.DrawImage(PictureBox4.Image, 25, long1, 21, 17)
                    End If

                    long1 = long1 + 17
                End If
            End If

            Dim x7 As String = " # " & depr_i1 & " # "
            Dim myfont_DD As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_DD As New StringFormat()
            stringformat_DD.Alignment = StringAlignment.Center
            graphic.DrawString(x7, myfont_DD, Brushes.Black, New RectangleF(2, long1, 70, 12), stringformat_DD)
            ' A second department line is printed, adding another 12 mm, only when depr_i2 differs
            ' from depr_i1.
            If depr_i2 <> depr_i1 Then
                x7 = " # " & depr_i2 & " # "
                Dim myfont_DD2 As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_DD2 As New StringFormat()
                stringformat_DD2.Alignment = StringAlignment.Center
                graphic.DrawString(x7, myfont_DD2, Brushes.Black, New RectangleF(2, long1 + 12, 70, 12), stringformat_DD2)
                long1 = long1 + 12
            End If

            long1 = long1 + 12

            If opeen_table = "open" Then
                Name_ = data_row21.Item("taa32")
            Else

                Name_ = data_row21.Item("bname")
            End If

            Dim myfont_jka24 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_jka24 As New StringFormat()


            stringformat_jka24.Alignment = StringAlignment.Center


            ' The Arabic label sits to the right of its value, so each line reads right to left.
            graphic.DrawString(Name_, myfont_jka24, Brushes.Black, New RectangleF(0, long1, 30, 6), stringformat_jka24)

            Name_ = ":كاشير"

            Dim myfont_jka26 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_jka26 As New StringFormat()

            stringformat_jka26.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka26, Brushes.Black, New RectangleF(22, long1, 15, 6), stringformat_jka26)

            If opeen_table = "open" Then
                Name_ = data_row21.Item("taa22")
            Else
                Name_ = data_row21.Item("bill84")
            End If

            Dim myfont_jka27 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_jka27 As New StringFormat()

            stringformat_jka27.Alignment = StringAlignment.Far

            graphic.DrawString(Name_, myfont_jka27, Brushes.Black, New RectangleF(35, long1, 19, 6), stringformat_jka27)

            Name_ = ":نوع الطلب"

            Dim myfont_jka28 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_jka28 As New StringFormat()

            stringformat_jka28.Alignment = StringAlignment.Center

            graphic.DrawString(Name_, myfont_jka28, Brushes.Black, New RectangleF(51, long1, 20, 6), stringformat_jka28)

            long1 = long1 + 6

            ' Open tables print the table number and section. Saved bills print seating only when
            ' bill84 is the dine-in type, in Arabic or English; no other order type prints this row.
            If opeen_table = "open" Then
                Name_ = Val(data_row21.Item("taa24"))
                Dim myfont_jka24A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka24A As New StringFormat()


                stringformat_jka24A.Alignment = StringAlignment.Center


                graphic.DrawString(Name_, myfont_jka24A, Brushes.Black, New RectangleF(0, long1, 30, 6), stringformat_jka24A)

                Name_ = ":الطاولة"

                Dim myfont_jka26A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka26A As New StringFormat()

                stringformat_jka26A.Alignment = StringAlignment.Center


                graphic.DrawString(Name_, myfont_jka26A, Brushes.Black, New RectangleF(24, long1, 15, 6), stringformat_jka26A)

                Name_ = data_row21.Item("taa15")

                Dim myfont_jka27A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka27A As New StringFormat()

                stringformat_jka27A.Alignment = StringAlignment.Far

                graphic.DrawString(Name_, myfont_jka27A, Brushes.Black, New RectangleF(35, long1, 16, 6), stringformat_jka27A)

                Name_ = ":اسم القسم"

                Dim myfont_jka28A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka28A As New StringFormat()

                stringformat_jka28A.Alignment = StringAlignment.Center

                graphic.DrawString(Name_, myfont_jka28A, Brushes.Black, New RectangleF(50, long1, 20, 6), stringformat_jka28A)

                long1 = long1 + 6 + 2

            ElseIf data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then
                Name_ = Val(data_row21.Item("bill94"))
                Dim myfont_jka24B As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka24B As New StringFormat()


                stringformat_jka24B.Alignment = StringAlignment.Center


                graphic.DrawString(Name_, myfont_jka24B, Brushes.Black, New RectangleF(0, long1, 30, 6), stringformat_jka24B)

                Name_ = ":الطاولة"

                Name_ = ":الجلسة"

                Dim myfont_jka26B As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka26B As New StringFormat()

                stringformat_jka26B.Alignment = StringAlignment.Center


                graphic.DrawString(Name_, myfont_jka26B, Brushes.Black, New RectangleF(24, long1, 15, 6), stringformat_jka26B)

                Name_ = data_row21.Item("bill95")

                Dim myfont_jka27B As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka27B As New StringFormat()

                stringformat_jka27B.Alignment = StringAlignment.Far

                graphic.DrawString(Name_, myfont_jka27B, Brushes.Black, New RectangleF(35, long1, 16, 6), stringformat_jka27B)

                Name_ = ":اسم القسم"

                Dim myfont_jka28B As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka28B As New StringFormat()

                stringformat_jka28B.Alignment = StringAlignment.Center

                graphic.DrawString(Name_, myfont_jka28B, Brushes.Black, New RectangleF(50, long1, 20, 6), stringformat_jka28B)

                long1 = long1 + 6 + 2
            End If

            If opeen_table = "open" Then
                Name_ = data_row21.Item("taa23")
            Else

                Name_ = Val(data_row21.Item("bnumber"))
            End If

            Dim myfont_jka25 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim stringformat_jka25 As New StringFormat()


            stringformat_jka25.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka25, Brushes.Black, New RectangleF(35, long1, 20, 6), stringformat_jka25)

            Name_ = ":رقم الفاتورة"

            Dim myfont_jka26C As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim stringformat_jka26C As New StringFormat()

            stringformat_jka26C.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka26C, Brushes.Black, New RectangleF(51, long1, 21, 6), stringformat_jka26C)

            long1 = long1 + 6



            If opeen_table = "open" Then
                Name_ = data_row21.Item("taa27")
            Else
                Name_ = data_row21.Item("bill4")
            End If

            Dim myfont_jka24C As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim stringformat_jka24C As New StringFormat()


            stringformat_jka24C.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka24C, Brushes.Black, New RectangleF(0.5, long1, 12, 6), stringformat_jka24C)

            If opeen_table = "open" Then
                Name_ = data_row21.Item("taa26")
            Else
                Name_ = data_row21.Item("bdate")
            End If

            Dim myfont_jka32C As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim stringformat_jka32C As New StringFormat()


            stringformat_jka32C.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka32C, Brushes.Black, New RectangleF(12.5, long1, 23, 6), stringformat_jka32C)

            Name_ = ":التاريخ"

            Dim myfont_jka26D As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim stringformat_jka26D As New StringFormat()

            stringformat_jka26D.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka26D, Brushes.Black, New RectangleF(33.5, long1, 11, 6), stringformat_jka26D)

            ' The item count is the number of returned rows, not a sum of quantities.
            Name_ = kk21 + 1


            Dim myfont_jka24D As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_jka24D As New StringFormat()


            stringformat_jka24D.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka24D, Brushes.Black, New RectangleF(47, long1, 7, 6), stringformat_jka24D)

            Name_ = ":عدد المواد"

            Dim myfont_jka26E As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_jka26E As New StringFormat()

            stringformat_jka26E.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka26E, Brushes.Black, New RectangleF(54, long1, 17, 6), stringformat_jka26E)

            long1 = long1 + 6


            ' The item table fonts use the configured family bas232 and point size bas233.
            Dim myfont_jka33 As New Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)

            Dim myfont_jka34 As New Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)

            Dim myfont_jka34D As New Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)

            Dim stringformat_jka35 As New StringFormat()

            stringformat_jka35.Alignment = StringAlignment.Center

            ' kk21 is the last row index, so the loop covers every returned row. data_row21 is
            ' reassigned here, and from this point it no longer refers to the header row.
            For mat_row = 0 To kk21

                data_row21 = data_set21.Tables(0).Rows(mat_row)

                If mat_row = 0 Then
                    long1 = long1
                    x1 = y1


                Else
                    x1 = y1
                    ' Before this step, sp still holds the extra height of the previous row. Each
                    ' row is advanced by two text lines plus that row's wrap height, and only then
                    ' is sp reset. Moving the reset above the advance would make wrapped rows
                    ' overlap the next one.
                    long1 = long1 + range1 + range1 + sp
                    sp = 0
                End If

                If mat_row = 0 Then

                    ' bas197 shows the quantity column, whose width is bas210. bas193 shows the
                    ' name column, whose width is the sum of bas206, bas215 and bas214.
                    If bas197 = "1" Then


                        hait1 = bas210
                        ' bas204 draws cell borders. When borders are on, the headers use the bold
                        ' font; without borders, the headers are underlined instead.
                        If bas204 = "1" Then
                            graphic.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, bas239), New Rectangle(x1, long1, hait1, range1 + range1))
                        End If

                        Name_ = "كمية"
                        If bas204 = "1" Then

                            graphic.DrawString(Name_, myfont_jka34D, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1), stringformat_jka35)
                        Else

                            graphic.DrawString(Name_, myfont_jka33, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1), stringformat_jka35)
                        End If

                        Name_ = "ٍQu"
                        If bas204 = "1" Then

                            graphic.DrawString(Name_, myfont_jka34D, Brushes.Black, New RectangleF(x1, long1 + 1 + range1, hait1, range1), stringformat_jka35)
                        Else

                            graphic.DrawString(Name_, myfont_jka33, Brushes.Black, New RectangleF(x1, long1 + 1 + range1, hait1, range1), stringformat_jka35)
                        End If

                        x1 = x1 + hait1

                    End If


                    If bas193 = "1" Then
                        hait1 = Val(bas206) + Val(bas215) + Val(bas214)
                        If bas204 = "1" Then
                            graphic.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, bas239), New Rectangle(x1, long1, hait1, range1 + range1))
                        End If
                        If bas204 = "1" Then
                            Name_ = "اسم المادة"
                            graphic.DrawString(Name_, myfont_jka34D, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1), stringformat_jka35)
                            Name_ = "Item Name"
                            graphic.DrawString(Name_, myfont_jka34D, Brushes.Black, New RectangleF(x1, long1 + 1 + range1, hait1, range1), stringformat_jka35)

                        Else
                            Name_ = "اسم المادة"
                            graphic.DrawString(Name_, myfont_jka33, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1), stringformat_jka35)
                            Name_ = "Item Name"
                            graphic.DrawString(Name_, myfont_jka33, Brushes.Black, New RectangleF(x1, long1 + 1 + range1, hait1, range1), stringformat_jka35)


                        End If

                        x1 = x1 + hait1

                    End If

                    ' The two-line column header occupies the first 2 * range1 mm, so the first
                    ' item starts below it. Items are never drawn before this header is laid out.
                    long1 = long1 + range1 + range1

                    x1 = y1

                End If

                If opeen_table = "open" Then

                    Name_ = data_row21.Item("taa03")


                Else

                    Name_ = data_row21.Item("ppu1")


                End If
                ' The name's printed width is estimated as 2 mm per character, not measured with
                ' the font. The wrap below depends on this estimate, so a font change in bas232 or
                ' bas233 does not change the row height.
                kk6 = Name_.ToString.Length * 2

                ' The name column width is recomputed for every row with the same formula as its
                ' header, so the header and the cells stay aligned.
                hait1 = Val(bas206) + Val(bas215) + Val(bas214)
                wi1 = kk6
                Dim he_th1 As Decimal
                If wi1 > hait1 Then

                    ' The name wraps into ceiling(estimate / column width) lines. For example, a
                    ' 30-character name gives 60 mm; in a 40 mm column that is 1.5, rounded up to
                    ' 2 lines. With range1 = 5 the extra height sp is 5. The column width must be
                    ' positive: if it sums to 0, the division gives infinity and the assignment to
                    ' Decimal throws.
                    he_th1 = wi1 / hait1
                    he_th1 = Math.Ceiling(he_th1)
                    If he_th1 > 1 Then

                        sp = (range1 * he_th1) - range1
                    Else

                        sp = 0
                    End If
                Else

                    he_th1 = 1
                    sp = 0
                End If


                If bas197 = "1" Then
                    If opeen_table = "open" Then

                        Name_ = data_row21.Item("taa05")


                    Else

                        Name_ = data_row21.Item("amo")

                    End If
                    hait1 = bas210

                    If bas204 = "1" Then
                        ' The border height includes sp, so the cell grows with a wrapped name and
                        ' stays level with the name cell.
                        graphic.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, bas239), New Rectangle(x1, long1, hait1, range1 + range1 + sp))

                    End If

                    ' bas234 selects bold item text.
                    If bas234 = "1" Then

                        ' "+ +sp" is a unary plus and equals range1 + sp. The text box is one line
                        ' plus the wrap height.
                        graphic.DrawString(Name_, myfont_jka34D, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1 + +sp), stringformat_jka35)
                    Else

                        graphic.DrawString(Name_, myfont_jka34, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1 + +sp), stringformat_jka35)
                    End If

                    x1 = x1 + hait1

                End If


                If bas193 = "1" Then
                    hait1 = Val(bas206) + Val(bas215) + Val(bas214)
                    If bas204 = "1" Then
                        graphic.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, bas239), New Rectangle(x1, long1, hait1, range1 + range1 + sp))

                    End If

                    If bas234 = "1" Then
                        If opeen_table = "open" Then

                            Name_ = data_row21.Item("taa03")


                        Else

                            Name_ = data_row21.Item("ppu1")


                        End If
                        graphic.DrawString(Name_, myfont_jka34D, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1 + +sp), stringformat_jka35)
                        If opeen_table = "open" Then

                            Name_ = data_row21.Item("taa04")


                        Else

                            Name_ = data_row21.Item("bill12")


                        End If
                        ' The note is drawn one line below the name. The name's box is range1 + sp
                        ' tall, so a wrapped name can run into the note line.
                        graphic.DrawString(Name_, myfont_jka34D, Brushes.Black, New RectangleF(x1, long1 + 1 + range1, hait1, range1 + +sp), stringformat_jka35)
                    Else
                        Name_ = If(opeen_table = "open", data_row21.Item("taa03"), data_row21.Item("ppu1"))


                        graphic.DrawString(Name_, myfont_jka34, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1 + +sp), stringformat_jka35)

                        Name_ = If(opeen_table = "open", data_row21.Item("taa04"), data_row21.Item("bill12"))


                        graphic.DrawString(Name_, myfont_jka34, Brushes.Black, New RectangleF(x1, long1 + 1 + range1, hait1, range1 + +sp), stringformat_jka35)
                    End If

                    x1 = x1 + hait1

                End If

            Next

            long1 = long1 + range1 + sp
            x1 = y1

            Dim myfont_jka4E As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)


            Dim myfont_jka5E As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)


            Dim stringformat_jka0E As New StringFormat()

            stringformat_jka0E.Alignment = StringAlignment.Near

        End If

    End Sub

    ''' <summary>
    ''' Loads invoice TextBox4 of the branch in ToolStripComboBox1 from bill2 (this point of sale's
    ''' rows, bill31 = 1 as its save writes them), putting back each field where saave took it
    ''' from: the header from the last row, one grid line per row with its unit lists. An unknown
    ''' number starts a new invoice (Label35). The invoice shown is then an old one (Stattt "O").
    ''' </summary>
    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        Try
            If Val(TextBox4.Text.Trim) < 1 Then Exit Sub
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from bill2 where bnumber = @bnumber and bill40 = @bill40 and bill31 = '1' order by serial", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(Val(TextBox4.Text.Trim)))
            da.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text.Trim)
            da.Fill(ds)
            Dim kk As Integer = ds.Tables(0).Rows.Count - 1
            If kk < 0 Then
                Label35_Click(sender, e)
                Exit Sub
            End If
            Dim r As DataRow = ds.Tables(0).Rows(kk)
            Stattt = "O"
            now_number_bill67 = Val(r("bnumber"))
            TextBox4.Text = now_number_bill67
            DateTimePicker1.Text = r("bdate").ToString
            ToolStripLabel3.Text = r("bname").ToString
            ComboBox3.Text = r("sum1").ToString
            TextBox3.Text = r("amo2").ToString
            ToolStripComboBox6.Text = r("amo4").ToString
            Label42.Text = r("amo5").ToString
            Label17.Text = r("ppu5").ToString
            ToolStripComboBox4.Text = r("s_house").ToString
            Label13.Text = r("price").ToString
            TextBox2.Text = r("fdiscount").ToString
            ToolStripComboBox3.Text = r("agent").ToString
            Label3.Text = r("bill1").ToString
            Label18.Text = r("bill3").ToString
            TextBox9.Text = r("bill22").ToString
            ToolStripComboBox5.Text = r("bill25").ToString
            TextBox5.Text = r("bill32").ToString
            Label20.Text = r("bill33").ToString
            ToolStripComboBox2.Text = r("bill56").ToString
            TextBox6.Text = r("bill58").ToString
            TextBox7.Text = r("bill59").ToString
            TextBox24.Text = r("bill73").ToString
            TextBox26.Text = r("bill77").ToString
            TextBox8.Text = r("bill92").ToString
            Label60.Text = r("bill125").ToString
            DataGridView1.Rows.Clear()
            DataGridView1.Rows.Add(kk + 2)
            For i As Integer = 0 To kk
                r = ds.Tables(0).Rows(i)
                Dim u1 As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column4")
                Dim u2 As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column19")
                Dim dsm As New DataSet
                Dim dam As New SqlDataAdapter("select * from treetable1 where mnumber = @m or trem10 = @m or trem11 = @m", CSUD)
                dam.SelectCommand.Parameters.AddWithValue("@m", r("amo1").ToString)
                dam.Fill(dsm)
                If dsm.Tables(0).Rows.Count > 0 Then
                    Dim m As DataRow = dsm.Tables(0).Rows(dsm.Tables(0).Rows.Count - 1)
                    u1.Items.Clear()
                    u1.Items.Add(m("unite1")) : u1.Items.Add(m("unite2")) : u1.Items.Add(m("unite3"))
                    u2.Items.Clear()
                    u2.Items.Add(m("trem25")) : u2.Items.Add(m("trem28")) : u2.Items.Add(m("trem29"))
                End If
                With DataGridView1.Rows(i)
                    .Cells("Column1").Value = r("amo1").ToString
                    .Cells("Column2").Value = r("ppu1").ToString
                    .Cells("Column13").Value = r("amo3").ToString
                    .Cells("Column9").Value = r("sum3").ToString
                    .Cells("Column16").Value = r("sum4").ToString
                    .Cells("Column7").Value = r("ppu").ToString
                    .Cells("Column8").Value = r("discount").ToString
                    .Cells("Column10").Value = r("msum").ToString
                    .Cells("Column3").Value = r("amo").ToString
                    .Cells("Column4").Value = r("unite").ToString
                    .Cells("Column17").Value = r("v_end").ToString
                    .Cells("Column21").Value = r("bill2").ToString
                    .Cells("Column15").Value = r("bill12").ToString
                    .Cells("Column19").Value = r("bill27").ToString
                    .Cells("Column18").Value = r("bill55").ToString
                    .Cells("Column5").Value = r("bill80").ToString
                    .Cells("Column6").Value = r("bill81").ToString
                    .Cells("Column11").Value = r("bill82").ToString
                    .Cells("Column20").Value = r("bill98").ToString
                    .Cells("Column22").Value = r("bill99").ToString
                    .Cells("Column23").Value = r("bill100").ToString
                    .Cells("Column12").Value = r("bill103").ToString
                    .Cells("Column25").Value = r("bill113").ToString
                    .Cells("Column26").Value = r("bill115").ToString
                    .Cells("Column27").Value = r("bill124").ToString
                End With
            Next
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ' The totals and the change are worked out on the loaded lines, as a new bill's are.
            tut()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4389")
        End Try
    End Sub

    ''' <summary>
    ''' new_number is one above the highest number of table_name (bnumber), or 1 for an empty
    ''' table; the numbers are stored through Modify_num, so the text order is the number order.
    ''' </summary>
    Sub get_number(ByVal table_name As String)
        Try
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select top 1 * from " & table_name & " order by bnumber DESC", CSUD)
            da.Fill(ds)
            If ds.Tables(0).Rows.Count = 0 Then
                new_number = 1
            Else
                new_number = Val(ds.Tables(0).Rows(0)("bnumber")) + 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2193")
        End Try
    End Sub

    ''' <summary>
    ''' cost is the item's latest average cost (mmed of its last movement) and d_price its sale
    ''' price for price tier t2 (0 to 5 read pro6 down to pro1): the tier itself, or with pricing
    ''' "1" that percentage over the cost, as the item card sets it.
    ''' </summary>
    Sub get_price(ByVal t1 As String, ByVal t2 As String)
        Try
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from treetable1 where mname = @t1 ", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            da.Fill(ds)
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub
            Dim r As DataRow = ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1)
            Dim tb As String = Modify_table(Modify_table(Modify_table(r("mcom"))))
            Dim ds2 As New DataSet
            Dim da2 As New SqlDataAdapter("select * from " & tb & " order by bdate,orderz", CSUD)
            da2.Fill(ds2)
            If ds2.Tables(0).Rows.Count = 0 Then
                cost = 0
            Else
                cost = Val(ds2.Tables(0).Rows(ds2.Tables(0).Rows.Count - 1)("mmed").ToString)
            End If
            Dim tier As Integer = Val(t2)
            If tier < 0 Or tier > 5 Then tier = 0
            Dim p As Decimal = Val(r("pro" & (6 - tier)).ToString)
            If r("pricing").ToString = "1" Then
                If cost > 0 Then
                    d_price = cost + ((cost * p) / 100)
                Else
                    d_price = 0
                End If
            Else
                d_price = p
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2055")
        End Try
    End Sub

    ''' <summary>
    ''' The currencies for ComboBox3, showing the default one (bas61, else the local bas42).
    ''' </summary>
    Sub lode_comb3()
        Try
            ComboBox3.Items.Clear()
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from currency ", CSUD)
            da.Fill(ds)
            For Each r As DataRow In ds.Tables(0).Rows
                ComboBox3.Items.Add(r("cname"))
            Next
            If bas61 = "" Then
                ComboBox3.Text = bas42
            Else
                ComboBox3.Text = bas61
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2489")
        End Try
    End Sub

    ''' <summary>
    ''' The clock of the screen (Label11); its TextChanged keeps a new invoice's date and time.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Label11.Text = Format(Now, "hh:mm:ss tt")
    End Sub

    ''' <summary>
    ''' The plain department ticket (bas585 "" or "1"; PrintDocument8 is the framed one): the
    ''' order number, then each item of department depr_i1 with its quantity, from the open table's
    ''' last batch or from the saved invoice bill_num1.
    ''' </summary>
    Private Sub PrintDocument3_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument3.PrintPage
        Try
            Dim graphic As System.Drawing.Graphics = e.Graphics
            graphic.PageUnit = GraphicsUnit.Millimeter
            Dim sql As String
            If opeen_table = "open" Then
                sql = "select * from drarador47 where taa33 = @taa33 and taa24 = @taa24 and taa15 = @taa15 and taa25 = @taa25"
            Else
                sql = "select * from bill2 where bnumber = @bnumber and bill80 = @bill80 and bill31 = 1 and bill40=@bill40 "
            End If
            Dim da As New SqlDataAdapter(sql, CSUD)
            If opeen_table = "open" Then
                da.SelectCommand.Parameters.AddWithValue("@taa33", ToolStripComboBox1.Text.Trim)
                da.SelectCommand.Parameters.AddWithValue("@taa24", Label42.Text)
                da.SelectCommand.Parameters.AddWithValue("@taa15", If(depr_i1, ""))
                da.SelectCommand.Parameters.AddWithValue("@taa25", If(order_t1, ""))
            Else
                da.SelectCommand.Parameters.AddWithValue("@bnumber", If(bill_num1, ""))
                da.SelectCommand.Parameters.AddWithValue("@bill80", If(depr_i1, ""))
                da.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
            End If
            Dim ds As New DataSet
            da.Fill(ds)
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub
            Dim open As Boolean = (opeen_table = "open")
            Dim last As DataRow = ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1)
            Dim big As New Font("Arial", 16, FontStyle.Bold, GraphicsUnit.Point)
            Dim small As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
            Dim center As New StringFormat()
            center.Alignment = StringAlignment.Center
            Dim y As Single = 1
            graphic.DrawString("Order  " & If(open, last("taa23").ToString, CStr(Val(last("bill83").ToString))) & "   طلب", big, Brushes.Black, New RectangleF(2, y, 66, 9), center)
            y += 10
            graphic.DrawString(depr_i2 & "   " & Format(Now, "yyyy/MM/dd hh:mm tt"), small, Brushes.Black, New RectangleF(2, y, 66, 6), center)
            y += 7
            For Each r As DataRow In ds.Tables(0).Rows
                Dim qty As String = If(open, r("taa05").ToString, r("amo").ToString)
                Dim item As String = If(open, r("taa03").ToString, r("ppu1").ToString)
                graphic.DrawString(qty, small, Brushes.Black, New RectangleF(2, y, 12, 6))
                graphic.DrawString(item, small, Brushes.Black, New RectangleF(14, y, 54, 6))
                y += 6
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4390")
        End Try
    End Sub
    ''' <summary>
    ''' The sales agents of the current branch (or of every branch) for ToolStripComboBox3, as the
    ''' sales invoice's Lode_comb20 lists them.
    ''' </summary>
    Public Sub ToolStripCombo3()
        Try
            ToolStripComboBox3.Items.Clear()
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from employee where taa82 = @taa82 and agent = '1' or taa82 ='كل الفروع' and agent = '1' or taa82 ='' and agent = '1' ", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@taa82", If(reselbox, ""))
            da.Fill(ds)
            For ii As Integer = 0 To ds.Tables(0).Rows.Count - 1
                If ii = 0 Then ToolStripComboBox3.Items.Add("")
                ToolStripComboBox3.Items.Add(ds.Tables(0).Rows(ii)("ename"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2491")
        End Try
    End Sub
End Class
