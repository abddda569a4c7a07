' This form code drives an invoice screen. The payment button branches on the payment type in
' ComboBox1 and on whether TextBox2 is filled: it can open a centred down-payment panel, open
' Form8 filled in for a credit payment, or run Process2_Exited for card sales. Downpayment loads a
' stored down payment from the database into that panel. Other handlers rebuild the plist table
' from the grid rows, switch the discount mode, and insert or remove grid rows. The class fields
' are flags that these handlers set for one another, and each database helper opens and closes its
' own connection.
Imports System.Data.SqlClient
Imports System.Math
Imports System.DateTime
Imports System.Globalization.CultureInfo
Imports System.Drawing.Text
Imports System.Net.Mime.MediaTypeNames
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ToolStripTextBox1 holds the invoice number. It fills TextBox7 when TextBox7 is empty, and
    ''' its Val is added to the payment description sent to Form8.
    ''' </summary>
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    ''' <summary>
    ''' In the down-payment panel, Label99 shows the total copied from TextBox17, TextBox16 holds
    ''' the amount paid now, and Label102 shows the remainder.
    ''' </summary>
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label120 is shown and hidden together with TextBox18 and Label107 when Button4 switches the
    ''' discount mode.
    ''' </summary>
    Friend WithEvents Label120 As System.Windows.Forms.Label

    ''' <summary>
    ''' uu holds the index of the current grid row, read by the row insert and remove menu items.
    ''' </summary>
    Dim uu As Integer
    Dim z As Integer
    ''' <summary>
    ''' Downpayment sets first_update to "0" before its lookup and to 2 in both branches.
    ''' </summary>
    Dim first_update As Integer
    ''' <summary>
    ''' scub_exist becomes "1" only when the payment button had to fill an empty TextBox7 from
    ''' ToolStripTextBox1.
    ''' </summary>
    Dim scub_exist As Integer
    Dim pay_push As Integer
    Dim depk As Integer
    ''' <summary>
    ''' save11 is "1" only while the card branch is running Process2_Exited, so code reached during
    ''' that call can tell where it came from.
    ''' </summary>
    Dim save11 As Integer

    ''' <summary>
    ''' Looks up the stored down payment for invoice scu and fills the payment panel with it. When
    ''' exactly one row matches, its amo value is loaded and the button reads "تعديل". Otherwise the
    ''' amount is 0 and the button reads "إضافة". Both branches set first_update to 2 and pay_push
    ''' to "1".
    ''' </summary>
    Private Sub Downpayment(ByVal scu As String)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            Dim ds1 As New DataSet
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Dim pay As Integer
            pay = CStr("0")
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Dim f51 As String
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Dim g2 As String
            ' The table name is d_payment passed through Modify_table three times in a row, each
            ' call taking the previous result.
            g2 = Modify_table(d_payment)
            g2 = Modify_table(g2)
            g2 = Modify_table(g2)
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Dim cop As String
            ' The price filter "z" is written into the query text, while the invoice number goes
            ' in as a parameter.
            cop = "z"
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            f51 = "select * from " & g2 & " where bnumber = @scu and price ='" & cop & "'"
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Dim data_adapter11 As New SqlDataAdapter(f51, CSUD)
            ' A null scu is sent as an empty string, so the query still runs.
            data_adapter11.SelectCommand.Parameters.AddWithValue("@scu", If(scu, ""))
            ds1 = New DataSet
            data_adapter11.Fill(ds1)
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            first_update = CStr("0")
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            If ds1.Tables(0).Rows.Count - 1 = 0 Then
                TextBox23.Text = TextBox7.Text
                Label99.Text = TextBox17.Text
                Button6.Text = "تعديل"
                first_update = 2
                pay_push = CStr("1")
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                data_row = ds1.Tables(0).Rows(0)
                Label99.Text = TextBox17.Text
                TextBox16.Text = (data_row("amo"))
                ' The two strings are converted to numbers for the subtraction. For example, a
                ' total of "150" and amo of "50" give "100". Text that is not a number throws, and
                ' the error is handled below.
                Label102.Text = (TextBox17.Text - TextBox16.Text)
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Else
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                TextBox23.Text = TextBox7.Text
                Label99.Text = TextBox17.Text
                TextBox16.Text = "0"
                Label102.Text = (TextBox17.Text - TextBox16.Text)
                Button6.Text = "إضافة"
                first_update = 2
                pay_push = CStr("1")
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            End If
        Catch ex As Exception
            ' On any error, the fields and controls keep whatever values were set before the
            ' failing step.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1404")
        End Try
    End Sub

    ''' <summary>
    ''' Handles the payment button. It first makes sure TextBox7 holds an invoice number, then picks
    ''' one path by payment type (Arabic or English caption) and by whether TextBox2 is blank. Cash
    ''' or credit combined with any other TextBox2 state, and card with TextBox2 filled, do nothing
    ''' here.
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        Try
            saveeee = 2
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            If TextBox7.Text = "" Then
                scub_exist = CStr("1")
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                TextBox7.Text = ToolStripTextBox1.Text.Trim
            End If
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            If ComboBox1.Text = "نقدي" And TextBox2.Text.Trim = "" Or ComboBox1.Text = "Cash" And TextBox2.Text.Trim = "" Then
                TextBox23.Text = TextBox7.Text
                Label99.Text = TextBox17.Text
                TextBox16.Text = "0"
                ' The panel starts with nothing paid, so the remainder equals the total. For
                ' example, a total of 200 leaves 200.
                Label102.Text = CDbl(Label99.Text) - CDbl(TextBox16.Text.Trim)
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                Panel2.Visible = True
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                If close_lan = CStr("1") Then
                    Button6.Text = "إضافة"
                ElseIf close_lan = CStr("2") Then
                    Button6.Text = "Save"
                ElseIf close_lan = CStr("3") Then
                    Button6.Text = "إضافة"
                End If
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                DataGridView1.Enabled = False
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                Panel2.BringToFront()
                ' Centres the panel in the form. For example, a form 600 high with a panel 200
                ' high gives Top = 300 - 100 = 200.
                Panel2.Top = Height / 2 - Panel2.Height / 2
                Panel2.Left = Width / 2 - Panel2.Width / 2
                Panel2.Select()
                TextBox16.Focus()
                depk = CStr("1")
            Else
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                If ComboBox1.Text = "نقدي" And TextBox2.Text.Trim <> "" Or ComboBox1.Text = "Cash" And TextBox2.Text.Trim <> "" Then
                    ' The message refuses to split an invoice into two payments when TextBox2 is
                    ' filled on a cash sale.
                    MsgBox("عذراً لايمكن حفظ فاتورة على دفعتين لزبون معلوم ", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                ElseIf ComboBox1.Text = "آجل" And TextBox2.Text.Trim <> "" Or ComboBox1.Text = "Credit" And TextBox2.Text.Trim <> "" Then
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                    Dim form817 As New Form8()
                    ' Show is not modal, so this handler goes on to fill Form8's controls after
                    ' the form appears.
                    form817.Show()
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                    form817.DateTimePicker1.Value = DateTimePicker1.Value
                    form817.DataGrid1.Select()
                    form817.DataGrid1.Focus()
                    ' Writes TextBox2 into column 1 and the payment description into column 2 of
                    ' Form8's first row. Val keeps only the leading number, so "  0125x" becomes
                    ' 125.
                    form817.DataGrid1.Item(0, 1) = TextBox2.Text.Trim
                    form817.DataGrid1.Item(0, 2) = "دفعة على الفاتورة رقم " & Val(ToolStripTextBox1.Text.Trim)
                    form817.TextBox2.Text = "دفعة على الفاتورة رقم " & Val(ToolStripTextBox1.Text.Trim)
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                    form817.DataGrid1.Select()
                    form817.DataGrid1.Focus()
                    ' Moves Form8's current cell back to the top-left cell after the prefill.
                    form817.DataGrid1.CurrentCell = New DataGridCell(0, 0)
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                Else
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                    If ComboBox1.Text = "بطاقة" And TextBox2.Text.Trim = "" Or ComboBox1.Text = "card" And TextBox2.Text.Trim = "" Then

                        depk = CStr("1")
                        save11 = CStr("1")
                        ' Calls the Process2_Exited handler directly with this click's arguments.
                        ' save11 is reset to "0" afterwards, unless that call throws.
                        Process2_Exited(sender, e)
                        save11 = CStr("0")

                    End If
                End If
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1689")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the plist table from the grid, then opens Form58. The table is emptied first. Each
    ''' grid row with a non-empty Column2 is then looked up in treetable1 by its Column1 value, and
    ''' one plist row is inserted per match.
    ''' </summary>
    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        Try
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Lap_datagridveiw1()
            ' The delete runs before any lookup, so if a later step fails, plist keeps only the
            ' rows inserted up to that point.
            Delet_record11("plist")
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            For n1 As Integer = 0 To cr11 Step 1
                ' A Nothing value compares equal to "", so rows with an empty Column2 are skipped.
                If DataGridView1.Rows(n1).Cells("Column2").Value <> "" Then
                    query3 = "select * from treetable1 where mnumber = @mnumber "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", Convert.ToString(DataGridView1.Rows(n1).Cells("Column1").Value))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    ' kk3 is the last row index, or -1 when nothing matched. When several rows
                    ' match, only the last one is copied.
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        ' Copies serial, mname and mnumber, then ten "0" values, into plist's
                        ' thirteen columns by position.
                        Insert_record15("plist", data_row3("serial"), data_row3("mname"), data_row3("mnumber"), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0))
                    End If
                End If
            Next
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Dim cp As New Form58
            cp.Show()
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of the named table through a new connection built from CSQD. Open is
    ''' outside the Try, so a failed connection reaches the caller, while a failed delete shows code
    ''' A4182's neighbour A4181.
    ''' </summary>
    Sub Delet_record11(ByVal table_name As String)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd.Connection.Open()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim query_text11 As String
        query_text11 = "delete from " & table_name
        Dim cmd_query11 As New SqlCommand(query_text11, oCmd.Connection)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            cmd_query11.ExecuteNonQuery()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4181")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row by column position, with thirteen parameters and nulls sent as empty
    ''' strings. The connection is opened inside the Try, so a failure shows a message and returns
    ''' normally, which lets a calling loop go on.
    ''' </summary>
    Sub Insert_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim query_text4 As String
        query_text4 = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13)"
        Dim cmd_query4 As New SqlCommand(query_text4, oCmd.Connection)
        cmd_query4.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd_query4.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd_query4.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd_query4.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd_query4.Parameters.AddWithValue("@t5", If(t5, ""))
        cmd_query4.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd_query4.Parameters.AddWithValue("@t7", If(t7, ""))
        cmd_query4.Parameters.AddWithValue("@t8", If(t8, ""))
        cmd_query4.Parameters.AddWithValue("@t9", If(t9, ""))
        cmd_query4.Parameters.AddWithValue("@t10", If(t10, ""))
        cmd_query4.Parameters.AddWithValue("@t11", If(t11, ""))
        cmd_query4.Parameters.AddWithValue("@t12", If(t12, ""))
        cmd_query4.Parameters.AddWithValue("@t13", If(t13, ""))
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            oCmd.Connection.Open()
            cmd_query4.ExecuteNonQuery()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4182")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets pro6 to t1 on rows whose mcom equals t2. It builds no connection of its own and reuses
    ''' the one held in oCmd, so oCmd must already have been given a connection before this is
    ''' called.
    ''' </summary>
    Sub Update_record22(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim query_text33 As String
        query_text33 = "update " & table_name & " set pro6 = @t1 where mcom = @t2 "
        Dim cmd_query333 As New SqlCommand(query_text33, oCmd.Connection)
        cmd_query333.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd_query333.Parameters.AddWithValue("@t2", If(t2, ""))
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            oCmd.Connection.Open()
            cmd_query333.ExecuteNonQuery()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1097")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Blocks users whose ucbos is "0", then opens Form104 as a dialog.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        If ucbos = "0" Then
            MsgBox("أنت لا تملك صلاحية الدخول لبطاقة تعريف مادة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            Exit Sub
        End If
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim form104 As New Form104()
        ' tex10 is set before ShowDialog, because the code after ShowDialog runs only once the
        ' dialog closes.
        tex10 = TextBox10.Text.Trim
        form104.ShowDialog()
    End Sub


    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        new_name10 = ""
        ' new_name10 is cleared before the default Form102 instance is shown as a dialog.
        Form102.ShowDialog()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    End Sub


    ''' <summary>
    ''' Toggles the discount mode held in cli between "0" (by value, RadioButton1) and "2" (by
    ''' multiplying, RadioButton3, with TextBox18 shown). A cli of "1" leaves the mode unchanged.
    ''' The grid is then rebuilt and focus moves to the row after index cr11.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If cli = CStr("0") Then
            cli = CStr("2")

            If close_lan = CStr("1") Then
                Button4.Text = "خصم بالضرب"
            ElseIf close_lan = CStr("2") Then
                Button4.Text = "Discount rate"
            ElseIf close_lan = CStr("3") Then
                Button4.Text = "خصم بالضرب"
            End If
            RadioButton3.Checked = True
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Label120.Visible = True
            TextBox18.Visible = True
            Label107.Visible = True

        ElseIf cli = CStr("1") Then

        ElseIf cli = 2 Then
            cli = CStr("0")

            If close_lan = CStr("1") Then
                Button4.Text = "خصم بالقيمة"
            ElseIf close_lan = CStr("2") Then
                Button4.Text = "Discount"
            ElseIf close_lan = CStr("3") Then
                Button4.Text = "خصم بالقيمة"
            End If
            RadioButton1.Checked = True
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Label120.Visible = False
            TextBox18.Visible = False
            ' Leaving multiply mode resets TextBox18 to "0" along with hiding it.
            TextBox18.Text = 0
            Label107.Visible = False
        End If
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            If bas62 = "1" Then
                Lap_datagridveiw1()
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                DataGridView1.Select()
                DataGridView1.Focus()
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Else
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                Lap_datagridveiw1()
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                DataGridView1.Select()
                DataGridView1.Focus()
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            End If
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ' Pressing Return runs the same code as leaving the box.
            Call ToolStripTextBox1_Leave(sender, e)
        End If
    End Sub


    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        ' Inserts an empty row above the current one. On the new-row placeholder, the row goes
        ' just before the placeholder.
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu)
        ' Every row after the insertion point moves down one, so colouring and numbering are
        ' redone for the whole grid.
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        uu = DataGridView1.CurrentRow.Index
        ' Inserts below the current row. The new-row placeholder is skipped, since no row may
        ' follow it.
        If DataGridView1.CurrentRow.IsNewRow Then Exit Sub
        ' For example, a current row index of 3 puts the new row at 4, and the old row 4 moves to
        ' 5.
        DataGridView1.Rows.Insert(uu + 1)
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        uu = DataGridView1.CurrentRow.Index
        ' The uncommitted new row cannot be removed, so it is skipped.
        If DataGridView1.CurrentRow.IsNewRow Then Exit Sub
        ' Removing a row shifts all later rows up by one, which is why the rows are renumbered
        ' next.
        DataGridView1.Rows.RemoveAt(uu)
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub


End Class
