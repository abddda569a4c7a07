' Binds the first table of data_set100 to DataGrid1 with a fixed colour scheme and column layout,
' and handles clicks on Label15 by showing a confirmation panel for saving the current edits.
' DisplayResults55 replaces any earlier table style each time it runs. The style only applies
' because its MappingName matches the table's name. Label15_Click may instead show GroupBox23 and
' lock several controls, depending on what c_dem leaves in tajw.
Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    Private Sub DisplayResults55()
        ' Clearing first lets the method run again: a second style with the same MappingName would
        ' collide with the old one instead of replacing it.
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set100.Tables(0)
        Dim grid_style As New DataGridTableStyle
        grid_style.MappingName = data_set100.Tables(0).TableName
        grid_style.BackColor = Color.White
        grid_style.AlternatingBackColor = Color.PapayaWhip
        grid_style.ForeColor = Color.SaddleBrown
        grid_style.GridLineColor = Color.OldLace
        grid_style.GridLineStyle = DataGridLineStyle.Solid
        grid_style.HeaderBackColor = Color.NavajoWhite
        grid_style.HeaderForeColor = Color.SaddleBrown
        grid_style.HeaderFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        ' With sorting off, rows stay in the order they have in the table.
        grid_style.AllowSorting = False

        ' Only the columns styled below are shown, in this order, and every other table column is
        ' hidden. Each MappingName must equal a column name in the table. NullText "" shows DBNull
        ' as a blank cell. Widths add up to 710 pixels (270+50+50+70+70+50+85+65).
        Dim column_style As New DataGridTextBoxColumn
        column_style.MappingName = "material"
        column_style.HeaderText = "اسم المادة"
        column_style.NullText = ""
        column_style.Width = 270
        grid_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "a_in"
        column_style.HeaderText = "الكمية"
        column_style.NullText = ""
        column_style.Width = 50
        grid_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "unite"
        column_style.HeaderText = "الوحدة"
        column_style.NullText = ""
        column_style.Width = 50
        grid_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "ppu"
        column_style.HeaderText = "الافرادي"
        column_style.NullText = ""
        column_style.Width = 70
        grid_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "msum"
        column_style.HeaderText = "الاجمالي"
        column_style.NullText = ""
        column_style.Width = 70
        grid_style.GridColumnStyles.Add(column_style)
        ''discount
        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "discount"
        column_style.HeaderText = "الخصم"
        column_style.NullText = ""
        column_style.Width = 50
        grid_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "v_end"
        column_style.HeaderText = "تاريخ الانتهاء"
        column_style.NullText = ""
        column_style.Width = 85
        grid_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "s_house"
        column_style.HeaderText = "المستودع"
        column_style.NullText = ""
        column_style.Width = 65
        grid_style.GridColumnStyles.Add(column_style)

        ' The style takes effect only when added here, after all its columns are in place.
        DataGrid1.TableStyles.Add(grid_style)
    End Sub

    Private Sub Label15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label15.Click
        ' When demo1 is 1, c_dem("bill4") runs first, and a tajw value of "d" afterwards stops the
        ' save prompt.
        If demo1 = 1 Then
            c_dem("bill4")
            If tajw = "d" Then
                GroupBox23.Visible = True
                GroupBox23.BringToFront()

                ' Disabling these labels and menu items blocks the other actions while GroupBox23
                ' is showing.
                Label13.Enabled = False
                Label14.Enabled = False
                Label15.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem7.Enabled = False
                ' Leaving here means GroupBox7 never opens, so nothing below runs.
                Exit Sub
            End If
        End If

        GroupBox7.Visible = True
        GroupBox7.BringToFront()
        Label63.Text = "هل تريد بالتأكيد تخزين التعديلات الحالية"
        ' Button5 takes the focus, so the keyboard acts on it first.
        Button5.Select()
    End Sub
End Class
