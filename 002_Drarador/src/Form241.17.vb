' Part of an invoice form that finds a saved invoice, loads its lines into DataGridView1 and steps
' between invoice numbers. The first, previous, next and last buttons put a number into
' ToolStripTextBox1 and set btm, then hand over to ToolStripTextBox1_Leave. Pressing Enter in
' ToolStripTextBox1 calls that same handler. Entering a number in TextBox9 runs tyt, which reads
' every line of that invoice for the branch chosen in ToolStripComboBox2, fills the header boxes
' and the grid, and then recolours, renumbers and calls Refdata and Tut. Context-menu items add or
' remove grid rows, or open other forms for the item number held in i_kode, while Inse_d fills
' label and value pairs from the show flags.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports System.Data.SqlClient
Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Column26 As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Query state for tyt, which replaces the adapter on each lookup; kk15 holds the index of the
    ''' last row found, or -1 when none matched.
    ''' </summary>
    Public data_adapter15 As SqlDataAdapter
    Public data_row15 As DataRow
    Public strSQL15 As String
    Public kk15 As Integer
    ''' <summary>
    ''' Index of the current grid row, captured by the insert and delete menu items before they
    ''' change the grid.
    ''' </summary>
    Public uu As Integer
    ''' <summary>
    ''' Item number that menu items 20 and 12 use to find or open an item; this part of the class
    ''' never assigns it.
    ''' </summary>
    Public i_kode As String
    Dim prii1 As Decimal
    Dim lastID As String
    Dim amo3 As Decimal
    Dim rte As String
    ''' <summary>
    ''' Filled by Inse_d in label and value pairs: mtt1/mtt2 hold the user-name label and name,
    ''' mtt5/mtt6 the print-date label and date, and mtt8/mtt9 the balance-after-invoice label and
    ''' amount. An empty pair means the item is hidden.
    ''' </summary>
    Dim mtt1 As String
    Dim mtt2 As String
    Dim mtt5 As String
    Dim mtt6 As String
    Dim mtt8 As String
    Dim mtt9 As String
    Public Sub Inse_d(ByVal t1 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)
        ' bunshow controls the user-name pair and bpshow the print-date pair, and the branches
        ' cover all four 0/1 combinations. For example, bunshow = 1 and bpshow = 0 give mtt1/mtt2
        ' = label and t1, with mtt5/mtt6 empty. If either flag has any other value, no branch
        ' matches and the fields keep their earlier contents.
        If bunshow = 1 And bpshow = 1 Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
        ElseIf bunshow = 0 And bpshow = 0 Then
            mtt1 = ""
            mtt2 = ""
            mtt5 = ""
            mtt6 = ""
            rte = ""
        ElseIf bunshow = 1 And bpshow = 0 Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt5 = ""
            mtt6 = ""
        ElseIf bunshow = 0 And bpshow = 0 Then
            mtt1 = ""
            mtt2 = ""
            mtt5 = ""
            mtt6 = ""
        ElseIf bunshow = 0 And bpshow = 1 Then
            mtt1 = ""
            mtt2 = ""
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
        ElseIf bunshow = 1 And bpshow = 0 Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt5 = ""
            mtt6 = ""
        ElseIf bunshow = 1 And bpshow = 1 Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
        ElseIf bunshow = 0 And bpshow = 1 Then
            mtt1 = ""
            mtt2 = ""
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
        End If
        ' The balance pair depends only on bbashow, so a value of 1 shows t5 and every other value
        ' blanks both fields.
        If bbashow = 1 Then
            mtt8 = "الرصيد بعد الفاتورة"
            mtt9 = t5
        Else
            mtt8 = ""
            mtt9 = ""
        End If


    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Jumps to invoice 1. btm is 1 for the first and previous buttons and 2 for the next and
        ' last buttons, and each sets it before calling the Leave handler.
        ToolStripTextBox1.Text = 1
        btm = 1
        ToolStripTextBox1_Leave(sender, e)

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Steps back by one but never below 1. For example, 5 becomes 4, while 1 or a blank box
        ' (Val gives 0) gives 1.
        If Val(ToolStripTextBox1.Text.Trim) - 1 > 0 Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) - 1
            btm = 1
        Else
            ToolStripTextBox1.Text = 1
            btm = 1
        End If
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' The last number is the bnumber of the final row when bill4 is ordered by bnumber. An
        ' empty table gives 1.
        strSQL1 = "select * from bill4 order by bnumber"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1.Item("bnumber"))
        Else
            lastID = 1
        End If
        ' Steps forward but never past the last number. With lastID 8, a box holding 5 becomes 6,
        ' while 7 or anything higher becomes 8.
        If Val(Me.ToolStripTextBox1.Text.Trim) + 1 < lastID Then
            Me.ToolStripTextBox1.Text = Val(Me.ToolStripTextBox1.Text.Trim) + 1
            btm = 2
        Else
            Me.ToolStripTextBox1.Text = lastID
            btm = 2
        End If
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Uses the same last-number lookup as the next button, but always jumps straight to that
        ' number.
        strSQL1 = "select * from bill4 order by bnumber"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1.Item("bnumber"))
        Else
            lastID = 1
        End If
        Me.ToolStripTextBox1.Text = lastID
        btm = 2
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress

        ' Enter (13) loads the typed invoice for the chosen branch, and Escape (27) clears the
        ' box. Val makes text that is not numeric count as 0 before it is passed on as a string.
        If e.KeyChar = Chr(13) Then
            tyt(Val(TextBox9.Text.Trim), ToolStripComboBox2.Text)
        End If
        If e.KeyChar = Chr(27) Then
            TextBox9.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' t1 is the invoice number and t2 the branch. Each row the query returns is one invoice line.
    ''' The header boxes take their values from the last row, and the grid takes one row per line.
    ''' Any failure, including in Refdata or Tut, appears as a message box instead of escaping to
    ''' the caller.
    ''' </summary>
    Private Sub tyt(ByVal t1 As String, ByVal t2 As String)
        Try
            ' If(…, "") below keeps a Nothing value from reaching AddWithValue, so each parameter
            ' always carries a value.
            dd = Modify_num(t1)
            strSQL15 = "select * from bill where bnumber = @bnumber and bill40 = @bill40 "
            data_adapter15 = New SqlDataAdapter(strSQL15, CSUD)
            data_adapter15.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
            data_adapter15.SelectCommand.Parameters.AddWithValue("@bill40", If(t2, ""))
            data_set15 = New DataSet
            data_adapter15.Fill(data_set15)
            kk15 = data_set15.Tables(0).Rows.Count - 1
            ' An unknown number and branch pair shows a notice and leaves the grid and header
            ' boxes as they were.
            If kk15 < 0 Then
                MsgBox("الرجاء التاكد من رقم الفاتورة والفرع", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If kk15 >= 0 Then
                data_row15 = data_set15.Tables(0).Rows(kk15)
                TextBox2.Text = data_row15.Item("acount")
                TextBox7.Text = data_row15.Item("scubnum")
                TextBox4.Text = data_row15.Item("bill19")
                ' The grid is cleared first, so no line of an earlier invoice stays.
                Cler_datagrid()
                ' Extra rows are added only for invoices with 401 or more lines. For example, kk15
                ' = 450 (451 lines) adds 51 rows on top of those the grid already holds.
                If kk15 >= 400 Then
                    DataGridView1.Rows.Add(kk15 - 400 + 1)
                End If
                For i = 0 To kk15
                    data_row15 = data_set15.Tables(0).Rows(i)
                    DataGridView1.Rows(i).Cells("Column25").Value = data_row15.Item("bill101")
                    DataGridView1.Rows(i).Cells("Column26").Value = data_row15.Item("bill102")
                    DataGridView1.Rows(i).Cells("Column27").Value = data_row15.Item("bill103")
                    DataGridView1.Rows(i).Cells("Column1").Value = data_row15.Item("amo1")
                    DataGridView1.Rows(i).Cells("Column2").Value = data_row15.Item("ppu1")
                    DataGridView1.Rows(i).Cells("Column15").Value = data_row15.Item("bill12")
                    DataGridView1.Rows(i).Cells("Column18").Value = data_row15.Item("bill13")
                    DataGridView1.Rows(i).Cells("Column12").Value = data_row15.Item("sum2")
                    DataGridView1.Rows(i).Cells("Column13").Value = data_row15.Item("amo3")
                    DataGridView1.Rows(i).Cells("Column3").Value = data_row15.Item("amo")

                    DataGridView1.Rows(i).Cells("Column14").Value = data_row15.Item("ppu3")
                    ' Offers the unit names of the item whose mname matches the line's ppu1. When
                    ' several items match, the last one is used. If none match, the list is left
                    ' alone and only the saved unit is set.
                    Dim comboColumn As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column4")
                    strSQL11 = "select * from treetable1 where  mname = @mname  "
                    data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15.Item("ppu1").ToString)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        comboColumn.Dispose()
                        comboColumn.Items.Add(data_row11.Item("unite1"))
                        comboColumn.Items.Add(data_row11.Item("unite2"))
                        comboColumn.Items.Add(data_row11.Item("unite3"))
                        comboColumn.Value = data_row15.Item("unite")
                    End If
                    DataGridView1.Rows(i).Cells("Column4").Value = data_row15.Item("unite")

                    DataGridView1.Rows(i).Cells("Column5").Value = data_row15.Item("bill5")

                    DataGridView1.Rows(i).Cells("Column6").Value = data_row15.Item("bill6")
                    ' Rounds the price through the number format held in countn, then turns it
                    ' back into a Double, so the grid holds the displayed precision.
                    prii1 = Val(data_row15.Item("ppu"))
                    DataGridView1.Rows(i).Cells("Column7").Value = CDbl(prii1.ToString(countn))


                    DataGridView1.Rows(i).Cells("Column8").Value = data_row15.Item("discount")
                    DataGridView1.Rows(i).Cells("Column9").Value = data_row15.Item("sum3")

                    DataGridView1.Rows(i).Cells("Column21").Value = data_row15.Item("bill14")
                    DataGridView1.Rows(i).Cells("Column20").Value = data_row15.Item("bill15")
                    DataGridView1.Rows(i).Cells("Column10").Value = data_row15.Item("msum")
                    DataGridView1.Rows(i).Cells("Column22").Value = data_row15.Item("bill98")
                    DataGridView1.Rows(i).Cells("Column23").Value = data_row15.Item("bill99")
                    DataGridView1.Rows(i).Cells("Column24").Value = data_row15.Item("bill100")
                    ' A null or blank v_end is skipped, so the cell stays empty.
                    If data_row15.Item("v_end").ToString.Trim <> "" Then
                        DataGridView1.Rows(i).Cells("Column28").Value = data_row15.Item("v_end")
                    End If
                    DataGridView1.Rows(i).Cells("Column11").Value = data_row15.Item("s_house")
                Next

            End If
            ' Runs after the loop so colouring and numbering see the final row count. EndEdit
            ' commits any pending cell edit before Refdata and Tut read the grid.
            Coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            Application.DoEvents()
            Me.DataGridView1.EndEdit()
            Refdata()
            Tut()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5288")
        End Try

    End Sub
    Private Sub ToolStripMenuItem15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        ' The next three items insert a row above the current one, insert one below it, or delete
        ' it. Each then recolours and renumbers, because these steps shift the index of every
        ' later row. They expect a current row.
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu)
        Coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu + 1)
        Coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.RemoveAt(uu)
        Coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        Try
            Dim p As New Form35
            ' Stops at once when umatmovs converts to 0.
            If CDbl(umatmovs) = 0 Then Exit Sub


            Dim sqlText As String = "select * from treetable1 where mnumber = @mnumber "
            data_adapter3 = New SqlDataAdapter(sqlText, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", If(i_kode, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The form opens only when exactly one item has this number. Zero or several matches
            ' do nothing. The form is shown before its labels are set, and its ToolStripButton1 is
            ' then clicked to run its own load.
            If kk3 = 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                p.Show()
                p.Label26.Text = data_row3.Item("mnumber")
                p.Label25.Text = data_row3.Item("mname")
                p.ToolStripButton1.PerformClick()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5290")
        End Try
    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        Try

            ' The shared lode_mat11 is assigned before Form27 is created and shown, so the value
            ' is already in place when that form starts.
            lode_mat11 = i_kode
            Dim p As New Form27
            p.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5291")
        End Try

    End Sub

    Private Sub Form103_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' Centres Panel3 in the form. For example, a form 1000 wide and a panel 400 wide give
            ' x = 300. Any error during resizing is ignored.
            Panel3.Location = New System.Drawing.Point(((Me.Width) / 2) - (Panel3.Width / 2), ((Me.Height) / 2) - (Panel3.Height / 2))
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DataGridView2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView2.KeyPress
        Try
            If e.KeyChar = Chr(13) Then
                Dim xx As Integer
                Try
                    ' Taking index - 1 assumes Enter has already moved the current row down. With
                    ' no current row, 0 is used. With a single row Enter does not move, so an
                    ' index of -1 takes row 0.
                    xx = DataGridView2.CurrentRow.Index.ToString - 1
                    If xx < 0 Then xx = 0
                Catch ex As Exception
                    xx = 0
                End Try
                ' Enter ticks the first cell of the chosen row and runs Button1_Click, and Escape
                ' runs Button2_Click. Any other key moves focus to TextBox10 with the caret at the
                ' end of the text.
                DataGridView2.Rows(xx).Cells(0).Value = True
                Button1_Click(sender, e)
            ElseIf e.KeyChar = Chr(27) Then
                Button2_Click(sender, e)

            Else
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter loads the typed number through the same handler that runs when the box loses
        ' focus.
        If e.KeyChar = Chr(13) Then
            ToolStripTextBox1_Leave(sender, e)
        End If
    End Sub

End Class
