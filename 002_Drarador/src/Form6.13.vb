' Runs part of Form6's voucher screen. Two option labels in GroupBox12 get hover fonts and are
' also reachable through Button21 and Button22. Clicking various labels closes the ListBox2 and
' ListBox3 pop-ups. TextBox8 looks an order up in bond3 and hands its bnumber to TextBox1. A menu
' item writes one caltevik record per grid row and opens a Form76 preview. The code shares
' module-level state such as CSUD, user_name and tarkhname with code outside this file.
Imports System.Data.OleDb
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Bitmap
Imports System.Drawing.Drawing2D
Imports System.Math
Partial Public Class Form6
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Both fonts are built once and reused by every hover and reset, so no Font objects are
    ''' created while the mouse moves.
    ''' </summary>
    Private ReadOnly optionResetFont As New Font("Arial", 14, FontStyle.Regular)
    Private ReadOnly optionHoverFont As New Font("Arial", 12, FontStyle.Underline Or FontStyle.Bold)

    Private Sub Button20_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button20.Leave
        ' Passes Nothing as the event data because Label86_MouseMove ignores its arguments and
        ' only resets both option fonts.
        Label82_MouseMove(sender, Nothing)
    End Sub
    ''' <summary>
    ''' Button21 and Button22 repeat the label clicks, so the two options also work from the
    ''' keyboard.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Click
        Label84_Click(sender, e)
    End Sub
    Private Sub Button22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Click
        Label85_Click(sender, e)
    End Sub
    Private Sub Button21_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Enter
        ' Resets both fonts first, then highlights Label84, so only one option ever looks
        ' selected.
        Label86_MouseMove(sender, Nothing)
        Label84_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button21_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Leave
        Label86_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button22_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Enter
        Label86_MouseMove(sender, Nothing)
        Label85_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button22_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Leave
        Label86_MouseMove(sender, Nothing)
    End Sub
    Private Sub Label84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label84.Click
        ' Clears any highlight, then swaps the option panel for GroupBox2 and brings it to the
        ' front. TextBox3's text is carried into TextBox4.
        Label86_MouseMove(sender, Nothing)
        GroupBox12.Visible = False
        GroupBox2.Visible = True
        GroupBox2.BringToFront()
        TextBox4.Text = TextBox3.Text
    End Sub
    Private Sub Label85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label85.Click
        ' The second option closes the panel and sets acount_exist1 back to 0. It then empties
        ' TextBox2 and puts the cursor there for a fresh entry.
        Label86_MouseMove(sender, Nothing)
        GroupBox12.Visible = False
        acount_exist1 = 0
        TextBox2.Text = ""
        TextBox2.Focus()

    End Sub
    Private Sub Label84_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label84.MouseMove
        ' Calling the reset handler before setting the hover font keeps Label85 from staying
        ' underlined while Label84 is highlighted.
        Label86_MouseMove(sender, e)
        Label84.Font = optionHoverFont
    End Sub
    Private Sub Label85_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label85.MouseMove
        Label86_MouseMove(sender, e)
        Label85.Font = optionHoverFont
    End Sub
    Private Sub Label86_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label86.MouseMove
        Label84.Font = optionResetFont
        Label85.Font = optionResetFont
    End Sub

    ''' <summary>
    ''' One handler serves fifteen labels: clicking any of them empties and hides the ListBox2
    ''' pop-up.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click, Label4.Click, Label5.Click, Label6.Click, Label8.Click, Label9.Click, Label10.Click, Label11.Click, Label12.Click, Label17.Click, Label18.Click, Label23.Click, Label78.Click, Label79.Click, Label207.Click
        ListBox2.Items.Clear()
        ListBox2.Visible = False
    End Sub
    ''' <summary>
    ''' Same dismissal for ListBox3, shared by seven labels.
    ''' </summary>
    Private Sub Label31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label31.Click, Label32.Click, Label33.Click, Label34.Click, Label38.Click, Label83.Click, Label2.Click
        ListBox3.Items.Clear()
        ListBox3.Visible = False
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' All five labels are shown first and hidden again when unchecked, so their final
        ' visibility always matches CheckBox1.Checked.
        Label17.Visible = True
        Label18.Visible = True
        Label8.Visible = True
        Label11.Visible = True
        Label12.Visible = True
        If CheckBox1.Checked = False Then
            Label17.Visible = False
            Label18.Visible = False
            Label8.Visible = False
            Label11.Visible = False
            Label12.Visible = False
        End If
    End Sub
    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        Try
            ' Chr(13) is the Enter key, which runs the same lookup as leaving the box.
            If e.KeyChar = Chr(13) Then
                TextBox8_Leave(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1862")
        End Try
    End Sub
    Private Sub TextBox8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.Leave
        Try
            ' Val reads only the leading number, so "12abc" gives 12 and stored as "12", while
            ' text with no leading digits gives "0".
            Dim aa As String = Val(TextBox8.Text.Trim)
            query35 = "select * from bond3 where orderz = @orderz "
            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            data_adapter35.SelectCommand.Parameters.AddWithValue("@orderz", aa)
            data_set35 = New DataSet
            data_adapter35.Fill(data_set35)
            ' kk35 is the index of the last matching row, or -1 when no bond3 row has this orderz,
            ' in which case nothing changes.
            kk35 = data_set35.Tables(0).Rows.Count - 1
            If kk35 >= 0 Then
                data_row35 = data_set35.Tables(0).Rows(kk35)
                n23 = Val(data_row35("bnumber"))
                ' A bnumber of zero, or one Val cannot read, falls back to 1.
                If n23 = 0 Then
                    n23 = 1
                End If
                TextBox1.Text = n23
                ' Runs TextBox1's leave handler as if the user had typed the number and left the
                ' box.
                TextBox1_Leave(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1863")
        End Try
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
    End Sub
    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        Dim f1 As New Form59
        f1.Show()
    End Sub
    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        GroupBox23.Visible = False

    End Sub
    Private Sub Label37_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label37.MouseDown
        ' Any other mouse button leaves click_kind at its previous value.
        If e.Button = MouseButtons.Left Then
            click_kind = 1 'Left Flicked
        ElseIf e.Button = MouseButtons.Right Then
            click_kind = 2 'Right Flicked
        End If
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click


        Try

            Dim rowss As Integer = DataGrid1.CurrentCell.ColumnNumber
            Dim zz As Integer = DataGrid1.CurrentCell.RowNumber
            lap_datagrid_h()
            Dim mm As String = TextBox1.Text

            Dim dd As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            Dim refs As String = TextBox2.Text.Trim
            ' Called with tarkhname before any inserts; the inserts below also pass tarkhname in
            ' the same position.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim hamok As String
            hamok = "سندات الدفع"
            ' Looks up the hamzatt settings row whose hamza1 is the voucher-type literal above and
            ' whose hamza15 is the current user.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", hamok)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", user_name)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is 0 only when exactly one settings row matched; no match gives -1.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            Dim ss As String
            Dim yy As String
            Dim bb As String
            Dim ff As String
            ' Runs from 0 to cr_h inclusive. Each pass inserts one record carrying row i of
            ' DataGrid1, taken from columns 2, 1 and 0.
            For i = 0 To cr_h
                ' When the previous-balance option is off, the balance labels are blanked, so the
                ' blanks are what gets stored.
                If CheckBox1.Checked = False Then
                    Label18.Text = ""
                    Label17.Text = ""
                    ss = ""
                Else
                    ss = "الرصيد السابق"
                End If
                ' The remaining-balance caption and the Label11 and Label12 values are included
                ' only when pay_exbal is 1.
                If pay_exbal = 1 Then
                    yy = "الرصيد المتبقي"
                    bb = Label11.Text.Trim
                    ff = Label12.Text.Trim
                Else
                    yy = ""
                    bb = ""
                    ff = ""
                End If

                ' The settings columns are copied only for a single matching row. Zero or several
                ' matches insert empty strings in those positions instead.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, bas677, data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", yy, ss, TextBox1.Text, ff, bb, Label10.Text.Trim, dd, Label17.Text.Trim, Label18.Text.Trim, TextBox3.Text.Trim, TextBox2.Text.Trim, DataGrid1.Item(i, 2), DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    ' Uses the same argument layout as the branch above, with tarkhname and bas677
                    ' in the same slots, so both paths produce records of one shape.
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, bas677, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", yy, ss, TextBox1.Text, ff, bb, Label10.Text.Trim, dd, Label17.Text.Trim, Label18.Text.Trim, TextBox3.Text.Trim, TextBox2.Text.Trim, DataGrid1.Item(i, 2), DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                End If
            Next
            r_print_photo(hamok)
            ' The report file name is left in lode_rep before Form76 is shown: Report140 when
            ' bas90 is "1", otherwise Report115.
            If bas90 = "1" Then
                lode_rep = "Report140.rdlc"
            Else
                lode_rep = "Report115.rdlc"
            End If
            Dim fj As New Form76
            fj.Text = "معاينة سند الدفع"
            fj.Show()
        Catch ex As Exception
            ' An error anywhere, including an empty grid with no current cell, ends the whole
            ' operation with a message box and no preview.
            MsgBox(ex.Message, 48, "Drarador05 - R1067")
        End Try
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintDocument1.Print()
    End Sub

    Private Sub ToolStripMenuItem3_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripMenuItem3.DropDownItemClicked
        ' temp1 holds the clicked drop-down item's text at the moment the print starts.
        temp1 = e.ClickedItem.Text.ToString
        ToolStripMenuItem3_Click(sender, e)
    End Sub
End Class
