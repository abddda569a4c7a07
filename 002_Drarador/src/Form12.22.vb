Imports System.Data.SqlClient

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ' Hover pattern of the form: a label under the mouse turns bold and underlined, and the frame
    ' around its group (or the group's buttons on focus) puts the group back to regular.

    Private Sub Label13_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label13.MouseMove
        Label13.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label14_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label14.MouseMove
        Label14.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label15_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label15.MouseMove
        Label15.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label16_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label16.MouseMove
        Label16.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label17_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label17.MouseMove
        Label17.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label18_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label18.MouseMove
        Label18.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Label71 frames the command labels and puts them back to regular.
    ''' </summary>
    Private Sub Label71_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label71.MouseMove
        For Each l As Label In New Label() {Label13, Label14, Label15, Label16, Label17, Label18}
            l.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
        Next
    End Sub

    ''' <summary>
    ''' GroupBox2: Label39 and Label40 are its choices (Button17, Button18), Label50 its frame.
    ''' </summary>
    Private Sub Label39_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label39.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label40_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label40.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label50_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label39.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
        Label40.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' The item box GroupBox3 (Label41 to Label43) is put back to regular when it closes.
    ''' </summary>
    Private Sub Label31_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label41.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
        Label42.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
        Label43.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' The question box GroupBox6 (Label55 yes, Label61) back to regular.
    ''' </summary>
    Private Sub Label62_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label55.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
        Label61.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' The question box GroupBox7 (Label64, Label65) back to regular.
    ''' </summary>
    Private Sub Label67_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label64.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
        Label65.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' The new-account box GroupBox13: Label89 creates (Button22), Label88 cancels (Button23),
    ''' Label90 is the frame.
    ''' </summary>
    Private Sub Label88_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label88.MouseMove
        Call Label90_MouseMove(sender, e)
        Label88.Font = New Drawing.Font("Traditional Arabic", 14, CType((FontStyle.Bold Or FontStyle.Underline), System.Drawing.FontStyle))
    End Sub

    Private Sub Label89_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label89.MouseMove
        Call Label90_MouseMove(sender, e)
        Label89.Font = New Drawing.Font("Traditional Arabic", 14, CType((FontStyle.Bold Or FontStyle.Underline), System.Drawing.FontStyle))
    End Sub

    Private Sub Label90_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label90.MouseMove
        Label88.Font = New Drawing.Font("Traditional Arabic", 14, CType((FontStyle.Regular), System.Drawing.FontStyle))
        Label89.Font = New Drawing.Font("Traditional Arabic", 14, CType((FontStyle.Regular), System.Drawing.FontStyle))
    End Sub

    ''' <summary>
    ''' Creates the account of GroupBox13 (number TextBox15, name TextBox14, parent TextBox13,
    ''' opening date DateTimePicker2) as the voucher screens do: namenum1 stops on a used number
    ''' or name, sfraction1 gives its code and level under the parent, it takes the parent's kind
    ''' and contact fields, gets its own ledger table, and becomes the bill's account.
    ''' </summary>
    Private Sub Label89_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label89.Click
        Try
            Call Label90_MouseMove(sender, Nothing)
            nu = 0
            na = 0
            namenum1(TextBox15.Text.Trim, TextBox14.Text.Trim)
            If nu = 1 Or na = 1 Then Exit Sub
            sfraction1(TextBox13.Text.Trim, TextBox15.Text.Trim)
            Dim p() As String = {"", "", "", "", "", "", "", "", "", "", "", "", "", ""}
            Dim depo, fkin As Integer
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from treetable where acom = @acom", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@acom", TextBox13.Text.Trim)
            da.Fill(ds)
            If ds.Tables(0).Rows.Count > 0 Then
                Dim r As DataRow = ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1)
                Dim cols() As String = {"aend", "firm", "head", "emp1", "emp2", "phon1", "phon2", "phon3", "phon4", "fax1", "fax2", "mob1", "mob2", "mob3"}
                For n As Integer = 0 To cols.Length - 1
                    If r.Table.Columns.Contains(cols(n)) Then p(n) = r(cols(n)).ToString
                Next
                If r.Table.Columns.Contains("depo") Then depo = Val(r("depo").ToString)
                If r.Table.Columns.Contains("credeb") Then fkin = Val(r("credeb").ToString)
            End If
            Dim new_acom As String = TextBox14.Text.Trim & "  -" & TextBox15.Text.Trim
            Dim new_table As String = Modify_table(new_acom)
            new_table = Modify_table(new_table)
            new_table = Modify_table(new_table)
            insert_table1(new_table)
            insert_record8("treetable", TextBox15.Text.Trim, TextBox14.Text.Trim, TextBox13.Text.Trim, p(0), new_acom, des, level1, Format(DateTimePicker2.Value, "yyyy/MM/dd"), 0,
                           p(1), p(2), p(3), p(4), p(5), p(6), p(7), p(8), p(9), p(10), p(11), p(12), p(13), depo, fkin,
                           "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            TextBox2.Text = new_acom
            Label88_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4964")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the new-account box and empties it.
    ''' </summary>
    Private Sub Label88_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label88.Click
        Call Label90_MouseMove(sender, Nothing)
        TextBox13.Text = ""
        TextBox14.Text = ""
        TextBox15.Text = ""
        ListBox11.Visible = False
        GroupBox13.Visible = False
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' The price menus of the grid (ContextMenu1 and ContextMenu2, filled by new_matprice): the
    ''' figure at the end of the chosen line goes into the current cell.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem8.Click, MenuItem9.Click, MenuItem10.Click, MenuItem11.Click, MenuItem12.Click, MenuItem13.Click,
                                                                                        MenuItem16.Click, MenuItem17.Click, MenuItem18.Click, MenuItem22.Click, MenuItem23.Click, MenuItem24.Click,
                                                                                        MenuItem26.Click, MenuItem27.Click, MenuItem28.Click, MenuItem29.Click
        Try
            Dim t As String = CType(sender, MenuItem).Text.Trim
            If t = "" Then Exit Sub
            Dim parts() As String = t.Split(" "c)
            Dim v As String = parts(parts.Length - 1)
            DataGrid1.Item(DataGrid1.CurrentCell.RowNumber, DataGrid1.CurrentCell.ColumnNumber) = Val(v)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4965")
        End Try
    End Sub

    ''' <summary>
    ''' The units and stores list (GroupBox14): the choice goes into the unit (2) or store (6)
    ''' column of the current row, as the opening-stock invoice's ListBox12 does.
    ''' </summary>
    Private Sub ListBox12_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox12.DoubleClick
        Try
            If ListBox12.SelectedItem Is Nothing Then Exit Sub
            Dim r As Integer = DataGrid1.CurrentCell.RowNumber
            Dim c As Integer = DataGrid1.CurrentCell.ColumnNumber
            If c = 2 Or c = 6 Then
                DataGrid1.Item(r, c) = ListBox12.SelectedItem.ToString.Trim
            End If
            GroupBox14.Visible = False
            DataGrid1.Enabled = True
            DataGrid1.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4966")
        End Try
    End Sub

    Private Sub ListBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox12.KeyPress
        If e.KeyChar = ChrW(13) Then
            ListBox12_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(27) Then
            GroupBox14.Visible = False
            DataGrid1.Enabled = True
            DataGrid1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A first line starts with a zero in its first cell, as in the voucher screens.
    ''' </summary>
    Private Sub DataGrid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Enter
        Dim row As Integer = DataGrid1.CurrentCell.RowNumber
        If row = 0 And DataGrid1.Item(row, 0).ToString = "" Then
            DataGrid1.Item(row, 0) = 0
        End If
    End Sub

    ''' <summary>
    ''' The navigation labels: first (cd), next (ng) and last (df); Label10 is the previous one.
    ''' </summary>
    Private Sub Label9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label9.Click
        cd()
    End Sub

    Private Sub Label11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label11.Click
        ng()
    End Sub

    Private Sub Label12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label12.Click
        df()
    End Sub

    ''' <summary>
    ''' Loads the bill whose number is typed in TextBox1, through the same path as "next" (ng
    ''' steps one up from the number before it).
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        If Val(TextBox1.Text) < 1 Then Exit Sub
        TextBox1.Text = Val(TextBox1.Text) - 1
        ng()
    End Sub
End Class
