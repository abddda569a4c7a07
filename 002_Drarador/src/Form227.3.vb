' Shows a branch-wide list of transactions in DataGridView1 and opens the matching detail form
' when a row is double-clicked. Load fills a filter combo from table drarador026, picks a quarter
' in ComboBox1 from the current month, then calls ComboBox1's change handler directly. After each
' sort, the grid is recoloured and renumbered. The double-click handler writes the shared values
' number and Invoice_Branch before showing the chosen form.
Imports System.Data.SqlClient
Imports System.IO.StringReader
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Partial Public Class Form227
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Colour table that Load hands to the ToolStrip renderer.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' These query objects are only used by Load to fill ComboBox5.
    ''' </summary>
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set1 As DataSet
    Dim data_row1 As DataRow
    Dim strSQL1 As String
    Dim kk1 As Integer
    ''' <summary>
    ''' Writes 1, 2, 3… into the row headers and skips the new-row placeholder. The header width is
    ''' always set on DataGridView1, whatever grid is passed in.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 62

            Dim i As Int32 = 1
            For Each row As DataGridViewRow In dgv.Rows
                If row.IsNewRow = False Then
                    row.HeaderCell.Value = i.ToString
                    i += 1
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Vega Apps - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Alternates row colours starting with Lavender: rows 0, 2, 4 get Lavender and rows 1, 3 get
    ''' Ivory, with hh holding the colour last used.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim hh As Integer
            For ss = 0 To dgv.Rows.Count - 1
                If ss = 0 Then
                    dgv.Rows(ss).DefaultCellStyle.BackColor = Color.Lavender
                    hh = 1
                Else
                    If hh = 1 Then
                        dgv.Rows(ss).DefaultCellStyle.BackColor = Color.Ivory
                        hh = 0
                    Else
                        dgv.Rows(ss).DefaultCellStyle.BackColor = Color.Lavender
                        hh = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Vega Apps - A2135")
        End Try
    End Sub
    Private Sub Form227_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ComboBox5.Items.Clear()
            strSQL1 = "select * from drarador026 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For x = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(x)
                ' The extra entry is inserted once, just before the first database value, so it
                ' always heads the list.
                If x = 0 Then
                    ComboBox5.Items.Add("عرض الكل")
                End If
                ComboBox5.Items.Add(data_row1.Item("taa01"))
            Next
            ComboBox5.Text = "عرض الكل"

            ComboBox1.Text = ComboBox1.Items(0)
            DateTimePicker1.Value = new_date
            DateTimePicker2.Value = new_date
            Dim mt As Integer
            ' The two-digit month string converts implicitly to an integer, so "08" becomes 8.
            mt = Format(Now, "MM")
            ' Month 8 fails the first two tests and passes mt <= 9, so the text becomes Items(3).
            If mt <= 3 Then
                ComboBox1.Text = ComboBox1.Items(0)
            ElseIf mt <= 6 Then
                ComboBox1.Text = ComboBox1.Items(1)
            ElseIf mt <= 9 Then
                ComboBox1.Text = ComboBox1.Items(3)
            ElseIf mt <= 12 Then
                ComboBox1.Text = ComboBox1.Items(4)

            End If
            TextBox3.Text = bas38


            TextBox1.Select()
            TextBox1.Focus()

            ' Runs the quarter combo's handler once with the dates and selection set above,
            ' because setting Text here may not raise SelectedIndexChanged.
            ComboBox1_SelectedIndexChanged(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Vega Apps - A4855")
        End Try
    End Sub
    ''' <summary>
    ''' Sorting moves each row together with its own style and header value, so the alternation and
    ''' numbering are reapplied in the new order.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As System.Object, e As System.EventArgs) Handles DataGridView1.Sorted
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        Try
            Dim numsel As String
            Dim pos_sales_return As String
            Dim type_of_task As String
            ' The index is converted to a string and implicitly back to an integer.
            Dim selindex As Integer = DataGridView1.CurrentRow.Index.ToString()
            numsel = DataGridView1.Rows(selindex).Cells("Column2").Value
            type_of_task = DataGridView1.Rows(selindex).Cells("Column3").Value
            pos_sales_return = DataGridView1.Rows(selindex).Cells("Column15").Value
            Invoice_Branch = DataGridView1.Rows(selindex).Cells("Column12").Value
            number = numsel

            If type_of_task = "مبيعات" Then
                Dim ss As New Form103
                ss.ToolStripComboBox2.Text = numsel
                ss.Show()
            ElseIf type_of_task = "نقطة بيع" Then
                ' Column15 is compared numerically. A value of 2 opens Form37, and 1 or any other
                ' value opens Form67.
                If pos_sales_return = 1 Then
                    Dim ss As New Form67
                    ss.ToolStripComboBox1.Text = numsel
                    ss.Show()
                ElseIf pos_sales_return = 2 Then
                    Dim ss As New Form37
                    ss.ToolStripComboBox1.Text = numsel
                    ss.Show()
                Else
                    Dim ss As New Form67
                    ss.ToolStripComboBox1.Text = numsel
                    ss.Show()
                End If
            ElseIf type_of_task = "قيد" Then
                ' Form120 gets no combo text, so it can only find the record through the shared
                ' number value.
                number = numsel
                Dim ss As New Form120
                ss.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Vega Apps - A4860")
        End Try

    End Sub


End Class
