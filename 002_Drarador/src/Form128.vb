' Runs a WinForms entry form for a record card backed by SQL Server. On load it styles the
' toolbar, shows comp_name, and runs the same reset routine as ToolStripButton1. That routine
' reads the highest taa01 row from libraw02, clears the inputs, sets defaults and puts now_count
' in "n" mode. The save button requires a value in TextBox82 and an OK confirmation, then branches
' on now_count. Errors appear in message boxes whose titles carry distinct codes.
Imports System.Data.SqlClient
Partial Public Class Form128
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TextBox83 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox82 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents TabItem7 As DevComponents.DotNetBar.TabItem
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' The reset handler reuses these on each call, replacing the adapter and dataset every time it
    ''' runs.
    ''' </summary>
    Dim data_adapter2 As SqlDataAdapter
    Dim data_row2 As DataRow
    Dim strSQL2 As String

    ''' <summary>
    ''' Holds the index of the last returned row, or -1 when the query finds nothing.
    ''' </summary>
    Dim kk2 As Integer
    ''' <summary>
    ''' Mode flag that the save handler branches on: the reset sets "n", and the save also checks
    ''' for "o".
    ''' </summary>
    Dim now_count As String

    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Calling the reset handler here makes the form open in the same state as after pressing
    ''' ToolStripButton1. This Catch only sees failures from the renderer or label, because the
    ''' reset catches its own errors.
    ''' </summary>
    Private Sub Form128_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            Call ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4467")
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Try

            ' Descending order with top 1 returns at most one row, the one with the largest taa01.
            strSQL2 = "select top 1 * from libraw02 order by taa01 DESC"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            ' One returned row gives 0 and enters the block, while an empty table gives -1 and
            ' skips it.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' A highest taa01 of 41 gives 42. A DBNull or non-numeric value makes CInt throw,
                ' and the Catch then skips every field reset below.
                Dim XX89 As Integer = CInt(data_row2.Item("taa01")) + 1
            End If
            now_count = "n"
            ComboBox6.Text = ""
            ComboBox2.Text = ""
            TextBox82.Text = ""
            TextBox83.Text = ""
            TextBox2.Text = ""
            TextBox11.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox20.Text = ""
            TextBox19.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox21.Text = ""
            TextBox6.Text = ""
            ' Text was cleared just above and is now set to the first list item. Item(0) throws if
            ' the combo box has no items.
            ComboBox6.Text = ComboBox6.Items.Item(0)
            ' Resets the picker to the current local date and time.
            DateTimePicker4.Value = Now
            DomainUpDown1.Text = "1"
            Label4.Text = ""
            Label71.Text = "خارج الضمان"
            TextBox9.Text = ""
            TextBox22.Text = ""
            ' This also throws if ComboBox3 is empty, and by then the earlier fields are already
            ' reset.
            ComboBox3.Text = ComboBox3.Items.Item(0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4468")
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            ' Only an empty string is rejected, so a value of spaces passes. Select and Focus
            ' return the cursor to the field before leaving.
            If TextBox82.Text = "" Then
                MsgBox("يرجى ادخال رقم للأصل قبل الحفظ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox82.Select()
                TextBox82.Focus()
                Exit Sub
            End If

            Dim myd As System.Windows.Forms.DialogResult
            ' OK is the default button, and RightAlign suits the right-to-left text. Cancel or
            ' closing the box leaves without saving.
            myd = MessageBox.Show("هل تريد حفظ بطاقة تعرف الاصل بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, _
                                  MessageBoxOptions.RightAlign)
            If (myd <> DialogResult.OK) Then
                Exit Sub
            End If
            ' Which branch runs depends on the mode the reset last set.
            If now_count = "n" Then

            ElseIf now_count = "o" Then

            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
