' Builds the data for a sales-invoice print preview and reacts to clicks, repaints and edits in
' the form's two grids. The print button first calls lap_datagridveiw1 to find the last filled row
' of DataGridView1 (cr11). It then clears the earlier caltevik rows tagged with tarkhname and
' loads the current user's template rows from hamzatt. Next it writes one caltevik row per grid
' line from 0 to cr11, then opens Form76 with Report164.rdlc. The grid handlers share ron, ron2
' and nnra_130, and each grid's CurrentCellDirtyStateChanged handler reuses the row index last
' stored by its click or repaint handler.
Imports System.Data.SqlClient

Partial Public Class Form130
    Inherits System.Windows.Forms.Form

#Region "خطوات البدء في البرنامج تحميل وحفظ واستدعاء الداتا بيس وتنظيفها"

    ''' <summary>
    ''' Sets cr11 to the index of the last row whose first or second cell is non-empty, and cr12 to
    ''' how many such rows there are. Example: rows 0 and 2 filled and row 1 blank gives cr11 = 2
    ''' and cr12 = 2. With no filled rows cr11 stays -1, so loops running 0 To cr11 do nothing.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            cr11 = -1
            cr12 = 0
            ' The loop has no check against Rows.Count. Reading past the last row throws, and the
            ' empty Catch ends the scan with the values found so far.
            For i1 As Integer = 0 To 1000
                With DataGridView1
                    Dim nnnn As String = .Rows(i1).Cells(0).Value
                    Dim qqqq As String = .Rows(i1).Cells(1).Value
                    ' A cell whose Value is Nothing converts to Nothing, which VB compares equal
                    ' to "". Null cells therefore count as empty.
                    If nnnn <> "" Or qqqq <> "" Then
                        cr12 = cr12 + 1
                        cr11 = i1
                    End If
                End With
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        Try
            ' Only a uc25 value of exactly 1 allows printing. Any other value shows the message
            ' and stops before anything is deleted or written.
            If uc25 <> 1 Then
                MsgBox("عذراً لاتملك صلاحية طباعة هذه الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            Dim mlk2 As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim i2, i1, cr1 As Integer
            Dim mlk3 As Integer = DataGridView1.CurrentRow.Index
            cr1 = mlk3.ToString
            ' Must run before the loops below, because cr11 bounds both the Column21 sum and the
            ' row-insertion loop.
            lap_datagridveiw1()
            Dim dddd1, dd2, dd22, dd As String
            dd22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            '=============
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            '==============================page stor============================
            dd = "فاتورة مبيعات"
            ' Looks for template rows of kind dd that belong to the logged-in user. A Nothing
            ' user_name is sent as "" so the parameter always has a value.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", dd)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the row count minus one: -1 for no template, 0 for exactly one, and 1 or more
            ' for several.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            '============================================================
            If use_kind = 0 Then
                dateh = Format(DateTimePicker2.Value, "yyyy/MM/dd")
                dddd1 = Format(DateTimePicker3.Value, "yyyy/MM/dd")
                Dim ron32, ron231 As Decimal
                ron231 = 0.0
                For ii As Integer = 0 To cr11
                    ' Val turns blank or non-numeric cells into 0. For example 10, 5.5 and "" give
                    ' ron231 = 15.5.
                    ron231 = ron231 + Val(DataGridView1.Rows(ii).Cells("Column21").Value)
                Next

                m400 = DateTimePicker2.Value.Minute
                h400 = DateTimePicker2.Value.Hour
                ' ff22 is read from Tdatet immediately after this call, which receives the hour
                ' and minute of DateTimePicker2.
                Call For_time(h400, m400)
                Dim ff22 As String = Tdatet
                Dim mystr1 As String
                ' The empty-string test comes first, so the comparison with 0 is only reached when
                ' bas63 holds something.
                If bas63 = "" Then
                    mystr1 = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = 0 Then
                    mystr1 = "برنامج ليبرا للمحاسبة"
                Else
                    mystr1 = ""
                End If
                '=========================================
                Dim str32 As String
                ' Sums the numbers shown in Label29 and TextBox17, each read with Val, so an empty
                ' field counts as 0.
                ron32 = Val(Label29.Text.Trim) + Val(TextBox17.Text.Trim)
                str32 = Get_String_A(TextBox17.Text)
                str32 = str32 & " " & Me.ComboBox3.Text
                ' hj33 is the number of rows up to the last filled one, blank rows in between
                ' included. For example, cr11 = 2 gives 3.
                Dim hj33 As Integer = cr11 + 1
                '=====================================================
                For i2 = 0 To cr11
                    ' The hamzatt columns are copied only when exactly one template row exists.
                    ' With none or with several, every template column except the 40th is written
                    ' as "".
                    If kk3 = 0 Then
                        data_row = data_set3.Tables(0).Rows(kk3)
                        ' tarkhname is always the 40th value, which is the hamza40 column that
                        ' delet_caltevik_n clears by. This lets the next preview remove these rows.
                        Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"),
                                            data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"),
                                            data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"),
                                            data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname,
                                            data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"),
                                            "", "",
                                            DataGridView1.Rows(i2).Cells("Column14").Value, ToolStripLabel3.Text, Val(now_number_bill), sbname, DataGridView1.Rows(i2).Cells("Column15").Value, mystr1, TextBox17.Text.Trim, TextBox6.Text.Trim, Label22.Text.Trim, 0,
                                            TextBox12.Text.Trim, TextBox11.Text.Trim, dd2, dddd1, "", ron231, ron32, str32, ComboBox6.Text.Trim, ff22,
                                            dd22, ComboBox4.Text.Trim, TextBox9.Text.Trim, ComboBox1.Text.Trim, ComboBox2.Text.Trim, TextBox1.Text.Trim, Label216.Text, hj33, DomainUpDown1.Text, ComboBox3.Text.Trim,
                                            TextBox4.Text.Trim, ComboBox20.Text.Trim, ComboBox14.Text.Trim, ComboBox5.Text.Trim, ComboBox19.Text.Trim, TextBox3.Text.Trim, TextBox7.Text.Trim, Label29.Text, TextBox2.Text.Trim, DataGridView1.Rows(i2).Cells("Column10").Value,
                                            DataGridView1.Rows(i2).Cells("Column7").Value, DataGridView1.Rows(i2).Cells("Column3").Value, DataGridView1.Rows(i2).Cells("Column21").Value, DataGridView1.Rows(i2).Cells("Column22").Value, DataGridView1.Rows(i2).Cells("Column13").Value, DataGridView1.Rows(i2).Cells("Column12").Value, DataGridView1.Rows(i2).Cells("Column2").Value, DataGridView1.Rows(i2).Cells("Column1").Value,
                                            "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "")
                    Else
                        ' Same call as above, with the template part blank. The header fields from
                        ' the form are repeated on every line, and the last group of arguments
                        ' comes from grid row i2.
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", tarkhname,
                                            "", "", "", "", "", "", "", "", "", "",
                                            "", "",
                                            DataGridView1.Rows(i2).Cells("Column14").Value, ToolStripLabel3.Text, Val(now_number_bill), sbname, DataGridView1.Rows(i2).Cells("Column15").Value, mystr1, TextBox17.Text.Trim, TextBox6.Text.Trim, Label22.Text.Trim, 0,
                                            TextBox12.Text.Trim, TextBox11.Text.Trim, dd2, dddd1, "", ron231, ron32, str32, ComboBox6.Text.Trim, ff22,
                                            dd22, ComboBox4.Text.Trim, TextBox9.Text.Trim, ComboBox1.Text.Trim, ComboBox2.Text.Trim, TextBox1.Text.Trim, Label216.Text, hj33, DomainUpDown1.Text, ComboBox3.Text.Trim,
                                            TextBox4.Text.Trim, ComboBox20.Text.Trim, ComboBox14.Text.Trim, ComboBox5.Text.Trim, ComboBox19.Text.Trim, TextBox3.Text.Trim, TextBox7.Text.Trim, Label29.Text, TextBox2.Text.Trim, DataGridView1.Rows(i2).Cells("Column10").Value,
                                            DataGridView1.Rows(i2).Cells("Column7").Value, DataGridView1.Rows(i2).Cells("Column3").Value, DataGridView1.Rows(i2).Cells("Column21").Value, DataGridView1.Rows(i2).Cells("Column22").Value, DataGridView1.Rows(i2).Cells("Column13").Value, DataGridView1.Rows(i2).Cells("Column12").Value, DataGridView1.Rows(i2).Cells("Column2").Value, DataGridView1.Rows(i2).Cells("Column1").Value,
                                            "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "")
                    End If
                Next
            End If
            Call r_print_photo(dd)
            ' lode_rep holds the report name only around the Show call and is reset to "" right
            ' after it.
            lode_rep = "Report164.rdlc"
            Dim F61 As New Form76
            F61.Text = "معاينة فاتورة مبيعات"
            F61.Show()
            lode_rep = ""
        Catch myerror As Exception
            ' Any failure in the steps above, including a missing current cell, ends the whole
            ' print with this message.
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2570")
        End Try
    End Sub
    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick
        Try
            ' With no current row, CurrentRow is Nothing and the exception sets ron to 0.
            ron = DataGridView1.CurrentRow.Index.ToString
        Catch ex As Exception
            ron = 0
        End Try
        nnra_130 = DataGridView1.Rows(ron).Cells("Column1").Value
        ' infooo1 runs only for a row with a non-empty Column1 whose value differs from Label17's
        ' text.
        If nnra_130 <> "" And nnra_130 <> Me.Label17.Text Then
            infooo1(ron)
        End If
    End Sub
    ''' <summary>
    ''' Fires for every row painted, but it reads the current row, not e.RowIndex. Each repaint
    ''' therefore rechecks the same row, and the Label17 comparison decides whether infooo1 runs
    ''' again.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Try
            ron = DataGridView1.CurrentRow.Index.ToString
        Catch ex As Exception
            ron = 0
        End Try
        nnra_130 = DataGridView1.Rows(ron).Cells("Column1").Value
        If nnra_130 <> "" And nnra_130 <> Me.Label17.Text Then
            infooo1(ron)
        End If
    End Sub
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Try
            ' Reuses ron from the last click or repaint instead of the current row. All errors are
            ' swallowed here.
            nnra_130 = DataGridView1.Rows(ron).Cells("Column1").Value
            If nnra_130 <> "" And nnra_130 <> Me.Label17.Text Then
                infooo1(ron)
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

    Private Sub DataGridView2_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseClick
        ' Runs the CellBeginEdit handler first, passing Nothing as its event arguments.
        DataGridView2_CellBeginEdit(sender, Nothing)
        Try
            ron2 = DataGridView2.CurrentRow.Index.ToString
        Catch ex As Exception
            ron2 = 0
        End Try
        ' DataGridView2 is keyed on Column6, where DataGridView1 uses Column1. Both grids share
        ' nnra_130 and the same Label17 check.
        nnra_130 = DataGridView2.Rows(ron2).Cells("Column6").Value
        If nnra_130 <> "" And nnra_130 <> Me.Label17.Text Then
            infooo2(ron2)
        End If
    End Sub
    ''' <summary>
    ''' As with DataGridView1, this reads the current row rather than the painted one, so every row
    ''' repaint rechecks it.
    ''' </summary>
    Private Sub DataGridView2_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridView2.RowPostPaint
        Try
            ron2 = DataGridView2.CurrentRow.Index.ToString
        Catch ex As Exception
            ron2 = 0
        End Try
        nnra_130 = DataGridView2.Rows(ron2).Cells("Column6").Value
        If nnra_130 <> "" And nnra_130 <> Me.Label17.Text Then
            infooo2(ron2)
        End If
    End Sub
    Private Sub DataGridView2_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView2.CurrentCellDirtyStateChanged
        Try
            ' Uses ron2 as last set by the click or repaint handler. Any error is ignored.
            nnra_130 = DataGridView2.Rows(ron2).Cells("Column6").Value
            If nnra_130 <> "" And nnra_130 <> Me.Label17.Text Then
                infooo2(ron2)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView1.KeyPress
        ' Typing # in either grid moves the focus to TextBox13.
        If e.KeyChar = "#" Then Me.TextBox13.Select() : Me.TextBox13.Focus()
    End Sub
    Private Sub DataGridView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView2.KeyPress
        If e.KeyChar = "#" Then Me.TextBox13.Select() : Me.TextBox13.Focus()
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

    Private Sub ListView5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView5.SelectedIndexChanged

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

End Class
