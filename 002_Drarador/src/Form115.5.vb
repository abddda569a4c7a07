' A purchase-invoice form's grid, lookup combos and close logging, all sharing module-level query,
' adapter and row variables that each method overwrites. Entering a grid cell stores the row index
' in uu and then calls Refdata. Closing the form writes an exit record through Insert_record_user.
' ToolStripCombo2 fills two parallel combo boxes from drarador026, and the two
' SelectedIndexChanged handlers keep them paired, so picking a taa01 value shows its taa02 value
' and the reverse.
Imports System.Data.SqlClient

Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A missing current row makes CurrentRow throw, so uu falls back to 0. Any error from Refdata
    ''' is swallowed so entering a cell never raises.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            uu = DataGridView1.CurrentRow.Index
        Catch ex As Exception
            uu = 0
        End Try
        Try
            Refdata()
        Catch ex As Exception

        End Try


    End Sub

    Private Sub Form115_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' hoo acts as a one-shot flag: uio is copied into TextBox2 on the first activation after
        ' it is set, and later activations leave the text alone.
        If hoo = 1 Then
            TextBox2.Text = uio
            hoo = 0
        End If
    End Sub

    Private Sub DataGridView1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        ' The background is painted first, selection included, so the custom text lands on the
        ' right colour; setting Handled stops the grid from painting over it, and unhandled cells
        ' keep default painting.
        e.PaintBackground(e.CellBounds, True)
        Try
            If e.ColumnIndex = 1 Then
                TextRenderer.DrawText(e.Graphics,
                    e.FormattedValue.ToString(),
                    e.CellStyle.Font,
                    e.CellBounds,
                    e.CellStyle.ForeColor,
                    TextFormatFlags.Right)
                e.Handled = True
            ElseIf e.ColumnIndex = 0 Or e.ColumnIndex = 1 Or e.ColumnIndex = 3 Then
                TextRenderer.DrawText(e.Graphics,
                    e.FormattedValue.ToString(),
                    e.CellStyle.Font,
                    e.CellBounds,
                    e.CellStyle.ForeColor,
                    TextFormatFlags.Default)
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub Lode_comb5()
        Try
            ComboBox5.Items.Clear()
            ' The leading blank entry lets the user choose nothing; kk1 is the last row index, so
            ' an empty result gives -1 and only the blank is added. With two rows, kk1 is 1 and
            ' the box holds " ", then both mcom values.
            strSQL1 = "select * from treetable1 where mchek = 3 order by mfraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter2.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ComboBox5.Items.Add(" ")
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox5.Items.Add(data_row1.Item("mcom"))
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4124")
        End Try
    End Sub

    Private Sub Form115_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' The date is logged as yyyy/MM/dd, with the time both as 12-hour with AM/PM and as
            ' 24-hour; errors are ignored so logging can never block closing.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "خروج", "Exit", "فواتير المشتريات", "Purchase invoice", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
        Catch ex As Exception

        End Try

    End Sub

    Public Sub ToolStripCombo2()

        Try
            Dim s As String
            ToolStripComboBox2.Items.Clear()
            ToolStripComboBox4.Items.Clear()

            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1

            ' Both boxes are filled in the same row order, so index i in one matches index i in
            ' the other; s keeps the taa02 of the row whose taa01 equals bas245.
            For j As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(j)
                ToolStripComboBox2.Items.Add(data_row13.Item("taa01"))
                ToolStripComboBox4.Items.Add(data_row13.Item("taa02"))
                If data_row13.Item("taa01") = bas245 Then
                    s = data_row13.Item("taa02")
                End If

            Next
            ' A stored bas563 wins, and an empty bas564 is taken from s; otherwise the first items
            ' are shown, and an empty table makes Items(0) throw into the message box.
            If bas563 <> "" Then
                ToolStripComboBox2.Text = bas563
                If bas564.Trim = "" Then
                    bas564 = s
                End If
                ToolStripComboBox4.Text = bas564
            Else
                ToolStripComboBox2.Text = ToolStripComboBox2.Items(0)
                ToolStripComboBox4.Text = ToolStripComboBox4.Items(0)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4595")
        End Try
    End Sub


    Private Sub ToolStripComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        Try
            ' The parameter keeps the combo text out of the SQL string. When several rows match,
            ' the last one (index kk13) supplies taa02, and no match leaves the other box
            ' unchanged.
            query13 = "select * from drarador026 where taa01=@taa01 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa01", ToolStripComboBox2.Text)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1

            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)
                ToolStripComboBox4.Text = data_row13.Item("taa02")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4596")
        End Try
    End Sub

    Private Sub ToolStripComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox4.SelectedIndexChanged
        Try
            ' Mirror of the taa01 lookup: the last row whose taa02 matches supplies taa01 for the
            ' first box.
            query13 = "select * from drarador026 where taa02=@taa02 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa02", ToolStripComboBox4.Text)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1

            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)
                ToolStripComboBox2.Text = data_row13.Item("taa01")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4597")
        End Try

    End Sub

End Class
