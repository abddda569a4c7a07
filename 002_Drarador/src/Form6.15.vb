' Runs a batch over table bond3 and forwards the form's menu items to existing label click
' handlers. The batch reads every bond3 row with the form-level query35, data_adapter35,
' data_set35 and data_row35 variables. For each distinct bnumber it puts the number into TextBox1
' and runs TextBox1_Leave. If DataGrid1 then has a value in its first cell, it calls Label25_Click
' and then Button5_Click. The file also holds a FieldInfo holder class and a delegate for record
' selection.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Rendering
Imports DevComponents.Editors
Imports System.ComponentModel
Imports System
Imports DevComponents.DotNetBar.Charting.Style
Imports Microsoft.Reporting.WinForms
Imports System.Data
Imports System.Data.Dataset
Imports System.Management
Imports DevComponents.DotNetBar.Charting
Imports JbsaPrintDataGridView
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports System.Diagnostics.Process
Imports System.Net.Mail
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each menu handler here passes its own sender and event args to a label's click handler, so
    ''' the menu item and the label run the same code.
    ''' </summary>
    Private Sub ToolStripMenuItem03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem03.Click
        Call Label24_Click(sender, e)
    End Sub
    Private Sub ToolStripMenuItem02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem02.Click
        Call Label25_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem04.Click
        Call Label26_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem07.Click
        Call Label27_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem01.Click
        Call Label20_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem05.Click
        Call Label37_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Repeats the TextBox1 load, Label25 and Button5 steps once for each distinct bnumber in
    ''' bond3, in ascending order.
    ''' </summary>
    Private Sub ToolStripMenuItem06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem06.Click
        Try
            query35 = "select * from bond3 order by bnumber"
            data_adapter35 = New SqlClient.SqlDataAdapter(query35, CSUD)
            data_set35 = New DataSet
            data_adapter35.Fill(data_set35)
            ' kk35 is the index of the last row, so an empty table gives -1 and the loop is
            ' skipped.
            kk35 = data_set35.Tables(0).Rows.Count - 1
            If kk35 >= 0 Then
                For rj = 0 To kk35
                    data_row35 = data_set35.Tables(0).Rows(rj)
                    ' Val turns a value with no leading number into 0.
                    n22 = Val(data_row35.Item("bnumber"))
                    ' The first row is always handled, and later rows only when their number
                    ' differs from the last one handled. Because the query sorts by bnumber, equal
                    ' numbers sit next to each other: 5, 5, 7 handles 5 and 7 once each.
                    If rj = 0 Then
                        n23 = n22
                        Me.TextBox1.Text = n23
                        ' Calls the Leave handler directly so the grid is filled for this number
                        ' as if the user had left the box. DoEvents lets pending window messages
                        ' run before the grid is read.
                        TextBox1_Leave(sender, e)
                        Application.DoEvents()
                        ' The two steps run only when the first grid cell holds text.
                        If DataGrid1.Item(0, 0).ToString <> "" Then
                            Call Label25_Click(sender, e)

                            Call Button5_Click(sender, e)

                        End If
                    ElseIf n22 <> n23 Then
                        n23 = n22
                        Me.TextBox1.Text = n23
                        TextBox1_Leave(sender, e)
                        Application.DoEvents()
                        If DataGrid1.Item(0, 0).ToString <> "" Then
                            Call Label25_Click(sender, e)

                            Call Button5_Click(sender, e)

                        End If
                    End If
                Next
            End If
        Catch ex As Exception

            ' Any exception ends the whole batch, so the remaining bnumbers are not handled.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A1864")
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Label82_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label82.MouseClick

    End Sub
    ''' <summary>
    ''' Holds one column's settings: database name, display caption, delimiter, select and display
    ''' flags, and alignment. The constructor copies each argument into its matching field.
    ''' </summary>
    Private Class FieldInfo

        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public FieldAlignment As HorizontalAlignment

        Public Sub New(ByVal db_name As String,
                       ByVal display_name As String,
                       ByVal field_delimiter As String,
                       ByVal is_select_field As Boolean,
                       ByVal is_display_field As Boolean,
                       ByVal field_alignment As HorizontalAlignment)

            DbName = db_name
            DisplayName = display_name
            Delimiter = field_delimiter
            IsSelectField = is_select_field
            IsDisplayField = is_display_field
            FieldAlignment = field_alignment

        End Sub

    End Class

    ''' <summary>
    ''' Signature for a record-selected callback: a form id plus the chosen row as a DataRowView.
    ''' </summary>
    Public Delegate Sub RecordSelectedEventHandler(
        ByVal form_id As String,
        ByVal data_row_view As DataRowView)

End Class
