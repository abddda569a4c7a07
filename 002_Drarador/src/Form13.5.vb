' Form13 handlers that propose a new record code and keep a chain of amount boxes consistent. The
' first menu item looks up the latest mklfa row for the key in select_k, proposes the next code in
' TextBox3, and resets the entry fields. culclu builds the amounts from a base in TextBox1 and the
' percentage boxes. The other TextChanged and Leave handlers either call culclu or work a
' percentage back out from an amount. culclu writes to TextBox8 and TextBox10, whose own handlers
' read those values and run culclu again, so the handlers re-enter one another.
Imports System.Data.SqlClient

Partial Public Class Form13
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key matched against mklfa9 and, failing that, against mklfa2; it is shown in TextBox16 after
    ''' a lookup. A Nothing value is sent as an empty string.
    ''' </summary>
    Dim select_k As String

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' Rows are ordered by mklfa4, so the row at index Count - 1 counts as the latest. Its
            ' mklfa1 plus one becomes the proposed code, so 1205 becomes 1206.
            strSQL1 = "select * from mklfa where mklfa9 = @select_k order by mklfa4"
            Dim adapter1 As New SqlDataAdapter(strSQL1, CSUD)
            adapter1.SelectCommand.Parameters.AddWithValue("@select_k", If(select_k, ""))
            data_adapter1 = adapter1
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                Me.TextBox3.Text = data_row1("mklfa1") + 1
            Else
                ' With no match on mklfa9, the key is looked up as mklfa2 and "01" is appended to
                ' that row's mklfa1, so 12 gives 1201. If neither query returns rows, TextBox3
                ' keeps its old text.
                strSQL1 = "select * from mklfa where mklfa2 = @select_k"
                Dim adapter2 As New SqlDataAdapter(strSQL1, CSUD)
                adapter2.SelectCommand.Parameters.AddWithValue("@select_k", If(select_k, ""))
                data_adapter1 = adapter2
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    Me.TextBox3.Text = data_row1("mklfa1") & "01"
                End If
            End If
            TextBox16.Text = select_k
            ' Each reset to "0" can raise the TextChanged handlers below, which run culclu again.
            Me.TextBox1.Text = "0"
            Me.TextBox11.Text = "0"
            Me.TextBox12.Text = "0"
            Me.TextBox8.Text = "0"
            Me.TextBox9.Text = "0"
            Me.TextBox6.Text = "0"
            Me.TextBox10.Text = "0"
            Me.TextBox7.Text = "0"
            Me.TextBox5.Focus()
            Me.TextBox2.Text = ""
            Me.TextBox4.Text = ""
            Me.TextBox5.Text = ""
            ListBox2.Visible = False
            CheckBox2.Checked = False
            ddn = "n"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio")
        End Try

    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        ToolStripButton2_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        culclu()
    End Sub
    ''' <summary>
    ''' Reads each box with Val: a blank counts as 0, and only leading digits count, so "12abc" is
    ''' 12. TextBox1 plus TextBox12 percent gives TextBox8. TextBox14 percent of that goes to
    ''' Label30, and the sum to TextBox15. TextBox7 percent of TextBox15 goes to TextBox10, and what
    ''' is left to TextBox17. Example: 200, 10, 5 and 2 give 20, 220, 11, 231, 4.62 and 226.38.
    ''' </summary>
    Private Sub culclu()
        Dim k1, k2, k10, k11, k12, k13, k14, k15, k16, k17, k18, k19 As Decimal
        Try
            If Me.TextBox1.Text.Trim = "" Then
                k10 = 0
            Else
                k10 = Val(Me.TextBox1.Text.Trim)
            End If
            If Me.TextBox12.Text.Trim = "" Then
                k11 = 0
            Else
                k11 = Val(Me.TextBox12.Text.Trim)
            End If
            If Me.TextBox11.Text.Trim = "" Then
                k12 = 0
            Else
                k12 = Val(Me.TextBox11.Text.Trim)
            End If
            If Me.TextBox14.Text.Trim = "" Then
                k13 = 0
            Else
                k13 = Val(Me.TextBox14.Text.Trim)
            End If
            If Me.TextBox7.Text.Trim = "" Then
                k14 = 0
            Else
                k14 = Val(Me.TextBox7.Text.Trim)
            End If
            If Me.TextBox10.Text.Trim = "" Then
                k15 = 0
            Else
                k15 = Val(Me.TextBox10.Text.Trim)
            End If
            If Me.TextBox6.Text.Trim = "" Then
                k16 = 0
            Else
                k16 = Val(Me.TextBox6.Text.Trim)
            End If

            ' A zero base skips the percentage and writes 0 to TextBox11.
            If k10 = 0 Then
                k17 = 0
                Me.TextBox11.Text = 0

            Else

                k17 = k10 * k11 / 100
                Me.TextBox11.Text = Format(k17, countn)

            End If

            k18 = k10 + k17
            ' Writing TextBox8 fires TextBox8_TextChanged, which recomputes TextBox11 as TextBox8
            ' minus TextBox1.
            Me.TextBox8.Text = Format(k18, countn)

            k1 = k18 * k13 / 100
            Label30.Text = Format(k1, countn)


            k19 = k18 + k1
            TextBox15.Text = Format(k19, countn)

            k2 = k19 * k14 / 100
            ' Writing TextBox10 fires its handler, which works TextBox7 back out from this amount
            ' and calls culclu again.
            TextBox10.Text = Format(k2, countn)

            Dim k20 As Decimal = k19 - k2
            TextBox17.Text = Format(k20, countn)

        Catch ee As Exception
            MsgBox(ee.Message, MsgBoxStyle.Exclamation, "DorroRio - A5612")

        End Try

    End Sub

    Private Sub TextBox12_TextChanged(sender As Object, e As EventArgs) Handles TextBox12.TextChanged
        culclu()
    End Sub

    ''' <summary>
    ''' Turns an amount typed into TextBox11 into the percentage in TextBox12, so 20 on a base of
    ''' 200 gives 10. A blank box becomes 0, and a zero amount clears the rate and copies the base
    ''' into TextBox8. A zero base makes the division infinite and the Decimal conversion throws;
    ''' non-numeric text makes CDbl throw. Both end in the message box.
    ''' </summary>
    Private Sub TextBox11_Leave(sender As Object, e As EventArgs) Handles TextBox11.Leave
        Try
            If Me.TextBox11.Text.Trim = "" Then
                Me.TextBox11.Text = 0
                Return
            End If

            If Val(CDbl(Me.TextBox11.Text.Trim)) = 0 Then
                Me.TextBox12.Text = 0
                Me.TextBox8.Text = Me.TextBox1.Text
                Return

            End If

            Dim k19 As Decimal = Val(CDbl(Me.TextBox11.Text.Trim)) * 100 / Val(CDbl(Me.TextBox1.Text.Trim))
            ' Rounded to five decimals, then CDbl drops trailing zeros, so "10.00000" is written
            ' as 10. The write also fires TextBox12_TextChanged, which runs culclu.
            Me.TextBox12.Text = CDbl(Format(k19, "N5"))
            culclu()
            Me.TextBox11.Text = Format(Val(CDbl(Me.TextBox11.Text.Trim)), countn)

        Catch ee As Exception
            MsgBox(ee.Message, MsgBoxStyle.Exclamation, "DorroRio - A5611")

        End Try
    End Sub

    Private Sub TextBox14_TextChanged(sender As Object, e As EventArgs) Handles TextBox14.TextChanged
        culclu()
    End Sub

    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged
        culclu()
    End Sub

    ''' <summary>
    ''' Reverses the last culclu step: TextBox10 as a percentage of TextBox15 goes into TextBox7, so
    ''' 4.62 of 231 gives 2. A blank is replaced by 0, which fires this handler again and stops at
    ''' the zero check.
    ''' </summary>
    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        Try
            If Me.TextBox10.Text.Trim = "" Then
                Me.TextBox10.Text = 0
                Return
            End If

            If Val(CDbl(Me.TextBox10.Text.Trim)) = 0 Then
                Return
            End If

            Dim k19 As Decimal = Val(CDbl(Me.TextBox10.Text.Trim)) * 100 / Val(CDbl(Me.TextBox15.Text.Trim))
            Me.TextBox7.Text = CDbl(Format(k19, countn))
            culclu()
        Catch ee As Exception
            MsgBox(ee.Message, MsgBoxStyle.Exclamation, "DorroRio - A5613")

        End Try
    End Sub

    ''' <summary>
    ''' Keeps TextBox11 equal to the amount above the base, so 220 over 200 gives 20. Blanks in
    ''' either box are first set to 0, and for TextBox8 that fires this handler again.
    ''' </summary>
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        Try
            If Me.TextBox8.Text.Trim = "" Then
                Me.TextBox8.Text = 0
            End If
            If Me.TextBox1.Text.Trim = "" Then
                Me.TextBox1.Text = 0
            End If
            Dim k19 As Decimal = Val(CDbl(Me.TextBox8.Text.Trim)) - Val(CDbl(Me.TextBox1.Text.Trim))

            TextBox11.Text = Format(k19, countn)

        Catch ee As Exception
            MsgBox(ee.Message, MsgBoxStyle.Exclamation, "DorroRio - A5614")

        End Try
    End Sub


End Class
