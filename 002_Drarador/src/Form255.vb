' Builds and prints a single label that shows an item's name and a barcode image. Item details
' arrive through two routes. One is the search list (Label4 or the TextBox14 search). The other is
' the unit and price-tier combos, which read treetable1 and fill the name, unit and price boxes.
' Any change to TextBox2, TextBox3 or TextBox6 rebuilds the preview image in PictureBox1 through
' TextBox2_TextChanged. PrintDocHandler then draws that image and the name at positions read from
' the layout text boxes. The numbered adapter, data set, row, SQL and count fields are shared
' scratch state that several handlers overwrite in turn, so none of them holds data from one event
' to the next.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Printing

''' <summary>
''' Label designer form. Item, unit and price lookups run only when Status_Drarador1 is "open". The
''' barcode preview and printing use only the values typed into the text boxes.
''' </summary>
Public Class Form255
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Declared WithEvents so that PrintDocHandler runs once for each page that PrintDoc.Print
    ''' produces.
    ''' </summary>
    Private WithEvents PrintDoc As New Printing.PrintDocument
    ''' <summary>
    ''' Supplies the printer settings for the branch in ButtonX2_Click where CheckBox1 is not
    ''' checked.
    ''' </summary>
    Dim pd_PrintDialog As New PrintDialog
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    ''' <summary>
    ''' Each kk field holds the row count minus one. A value of -1 means no rows, 0 means exactly
    ''' one row, and anything higher means duplicates.
    ''' </summary>
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    Dim item As ListViewItem
    ''' <summary>
    ''' Re-entry guard for the unit lookup. It is set to 2 just before ComboBox2.Text is written
    ''' back, so any SelectedIndexChanged raised by that write exits at once. The Finally block
    ''' always resets it to 1.
    ''' </summary>
    Public dooo1 As Integer = 1
    ''' <summary>
    ''' Read only by PictureBox1_LoadCompleted to size the picture box.
    ''' </summary>
    Private resizedimage As Image

    ''' <summary>
    ''' A change of price tier reruns the unit lookup, so TextBox4 shows the price for the new tier.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        ComboBox2_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Finds the price for the chosen unit and tier by trying the unite1, unite2 and unite3 columns
    ''' in turn. Each unit slot has its own six price columns: slot 1 uses pro6 to pro1, slot 2 uses
    ''' trem17 to trem12, and slot 3 uses trem23 to trem18. A slot matches only when exactly one row
    ''' comes back. For example, picking the unite2 unit "Box" with the Retail tier returns no rows
    ''' on the first query (kk2 = -1), one row on the second, and TextBox4 gets trem16.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try
            If Status_Drarador1 <> "open" Then Exit Sub
            If dooo1 = 2 Then Exit Sub
            Dim g1 As String = ComboBox2.Text
            strSQL2 = "select * from treetable1 where mname = @mname and unite1 = @unit AND mchek <> '2' AND mchek <> '2' "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mname", TextBox3.Text)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@unit", g1)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Two matching rows give kk2 = 1, which also falls through to the next unit column,
            ' exactly as zero rows does.
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Reloads the combo with this item's three unit names so the user can switch units
                ' later.
                ComboBox2.Items.Clear()
                ComboBox2.Items.Add(data_row2("unite1"))
                ComboBox2.Items.Add(data_row2("unite2"))
                ComboBox2.Items.Add(data_row2("unite3"))
                dooo1 = 2
                ComboBox2.Text = g1
                ' Each tier is recognised by either its Arabic or its English label. Text that
                ' matches neither leaves TextBox4 unchanged.
                If ComboBox3.Text = "مستهلك" Or ComboBox3.Text = "Customer" Then
                    TextBox4.Text = data_row2("pro6")
                ElseIf ComboBox3.Text = "مفرق" Or ComboBox3.Text = "Retail" Then
                    TextBox4.Text = data_row2("pro5")
                ElseIf ComboBox3.Text = "تصدير" Or ComboBox3.Text = "Export" Then
                    TextBox4.Text = data_row2("pro4")
                ElseIf ComboBox3.Text = "موزع" Or ComboBox3.Text = "Distributor" Then
                    TextBox4.Text = data_row2("pro3")
                ElseIf ComboBox3.Text = "1/2جملة" Or ComboBox3.Text = "Half wholesale" Then
                    TextBox4.Text = data_row2("pro2")
                ElseIf ComboBox3.Text = "جملة" Or ComboBox3.Text = "Wholesale" Then
                    TextBox4.Text = data_row2("pro1")
                End If
            Else
                strSQL2 = "select * from treetable1 where mname = @mname and unite2 = @unit AND mchek <> '2' AND mchek <> '2' "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mname", TextBox3.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@unit", g1)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ComboBox2.Items.Clear()
                    ComboBox2.Items.Add(data_row2("unite1"))
                    ComboBox2.Items.Add(data_row2("unite2"))
                    ComboBox2.Items.Add(data_row2("unite3"))
                    dooo1 = 2
                    ComboBox2.Text = g1
                    If ComboBox3.Text = "مستهلك" Or ComboBox3.Text = "Customer" Then
                        TextBox4.Text = data_row2("trem17")
                    ElseIf ComboBox3.Text = "مفرق" Or ComboBox3.Text = "Retail" Then
                        TextBox4.Text = data_row2("trem16")
                    ElseIf ComboBox3.Text = "تصدير" Or ComboBox3.Text = "Export" Then
                        TextBox4.Text = data_row2("trem15")
                    ElseIf ComboBox3.Text = "موزع" Or ComboBox3.Text = "Distributor" Then
                        TextBox4.Text = data_row2("trem14")
                    ElseIf ComboBox3.Text = "1/2جملة" Or ComboBox3.Text = "Half wholesale" Then
                        TextBox4.Text = data_row2("trem13")
                    ElseIf ComboBox3.Text = "جملة" Or ComboBox3.Text = "Wholesale" Then
                        TextBox4.Text = data_row2("trem12")
                    End If
                Else
                    strSQL2 = "select * from treetable1 where mname = @mname and unite3 = @unit AND mchek <> '2' AND mchek <> '2' "
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@mname", TextBox3.Text)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@unit", g1)
                    data_set2 = New DataSet()
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 = 0 Then
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        ComboBox2.Items.Clear()
                        ComboBox2.Items.Add(data_row2("unite1"))
                        ComboBox2.Items.Add(data_row2("unite2"))
                        ComboBox2.Items.Add(data_row2("unite3"))
                        dooo1 = 2
                        ComboBox2.Text = g1
                        If ComboBox3.Text = "مستهلك" Or ComboBox3.Text = "Customer" Then
                            TextBox4.Text = data_row2("trem23")
                        ElseIf ComboBox3.Text = "مفرق" Or ComboBox3.Text = "Retail" Then
                            TextBox4.Text = data_row2("trem22")
                        ElseIf ComboBox3.Text = "تصدير" Or ComboBox3.Text = "Export" Then
                            TextBox4.Text = data_row2("trem21")
                        ElseIf ComboBox3.Text = "موزع" Or ComboBox3.Text = "Distributor" Then
                            TextBox4.Text = data_row2("trem20")
                        ElseIf ComboBox3.Text = "1/2جملة" Or ComboBox3.Text = "Half wholesale" Then
                            TextBox4.Text = data_row2("trem19")
                        ElseIf ComboBox3.Text = "جملة" Or ComboBox3.Text = "Wholesale" Then
                            TextBox4.Text = data_row2("trem18")
                        End If
                    End If
                End If
            End If

            ' Rebuilds the preview after the name and price fields may have changed.
            TextBox2_TextChanged(sender, e)

            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5541")
            Exit Sub
        Finally
            ' Runs on every exit path, including the early Exit Sub and the error path, so the
            ' guard never stays at 2.
            dooo1 = 1
        End Try
    End Sub

    ''' <summary>
    ''' TextBox6 gives the image height used by Code128_01, so any change to it must redraw the
    ''' preview.
    ''' </summary>
    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        TextBox2_TextChanged(sender, e)
    End Sub

    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click

    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

    End Sub

    ''' <summary>
    ''' Lists every item whose mchek is 1, 4 or 5, sorted by name. The columns are number, name,
    ''' first unit and pro6, and the list is hidden when nothing is found.
    ''' </summary>
    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        Try
            ListView2.Items.Clear()
            strSQL2 = "select * from treetable1 where mchek = '1' OR mchek = '4' OR mchek = '5' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView2.Visible = False
            ElseIf kk2 >= 0 Then
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    item = ListView2.Items.Add(data_row2("mnumber"))
                    item.SubItems.Add(data_row2("mname"))
                    item.SubItems.Add(data_row2("unite1").ToString())
                    item.SubItems.Add(data_row2("pro6").ToString())
                Next
                ListView2.Visible = True
                ListView2.BringToFront()
            End If

            ' Alternates the row colours: rows 0, 2 and 4 get LemonChiffon and rows 1 and 3 get
            ' White. Any failure here is ignored, so colouring never blocks the list.
            Dim jj As Integer = 1
            Try
                For i As Integer = 0 To ListView2.Items.Count - 1
                    If jj = 1 Then
                        ListView2.Items(i).BackColor = Color.LemonChiffon
                        jj = 2
                    ElseIf jj = 2 Then
                        ListView2.Items(i).BackColor = Color.White
                        jj = 1
                    End If
                Next
                jj = 1
            Catch ex As Exception
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5537")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen list row into the form and reloads that item's units. With several rows
    ''' selected, the last one overwrites the others.
    ''' </summary>
    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        Try
            Dim a1 As String
            Dim a2 As String
            Dim a3 As String
            Dim a4 As String

            For Each eachItem As ListViewItem In ListView2.SelectedItems
                a1 = eachItem.SubItems(0).Text.Trim
                a2 = eachItem.SubItems(1).Text.Trim
                a3 = eachItem.SubItems(2).Text.Trim
                a4 = eachItem.SubItems(3).Text.Trim
            Next

            ' Setting TextBox2 and TextBox3 raises their TextChanged handlers, so the preview is
            ' rebuilt straight away.
            TextBox2.Text = a1
            TextBox3.Text = a2
            ' AND binds tighter than OR, so this matches the chosen mnumber with mchek equal to 1,
            ' 4, 5 or 6.
            strSQL2 = "select * from treetable1 where mnumber = @mnumber AND mchek = 1 or mnumber = @mnumber AND mchek = 4 or mnumber = @mnumber AND mchek = 5 or mnumber = @mnumber AND mchek = 6"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            ' When no row was selected, a1 is still Nothing, so the query runs with an empty
            ' string.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mnumber", If(a1, ""))
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ComboBox2.Items.Clear()
                ComboBox2.Items.Add(data_row2("unite1"))
                ComboBox2.Items.Add(data_row2("unite2"))
                ComboBox2.Items.Add(data_row2("unite3"))
                ComboBox2.Text = a3
            Else
                ComboBox2.Items.Clear()
            End If
            ' The list's fourth column is pro6, which the unit lookup uses for the consumer tier
            ' on unite1. The consumer tier is therefore preset so the copied price agrees with it.
            ComboBox3.Text = "مستهلك"
            TextBox4.Text = a4
            ' Clearing the search text makes TextBox14_TextChanged empty the list and hide it.
            TextBox14.Text = ""
            ListView2.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5538")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Selects the first row on entry so that Enter works without a click first.
    ''' </summary>
    Private Sub ListView2_Enter(sender As Object, e As EventArgs) Handles ListView2.Enter
        If ListView2.Items.Count >= 1 Then
            ListView2.Items(0).Selected = True
        End If
    End Sub

    Private Sub ListView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView2.KeyPress
        ' Enter acts like a double-click. Escape hides the list and returns focus to the search
        ' box with its text selected.
        If e.KeyChar = ChrW(13) Then ListView2_DoubleClick(sender, e)
        If e.KeyChar = ChrW(27) Then
            ListView2.Visible = False
            TextBox14.Focus()
            TextBox14.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Searches trem2 for the typed text as a substring among items with mchek 1, 4 or 5. Fewer
    ''' than two non-blank characters hide the list without running a query.
    ''' </summary>
    Private Sub TextBox14_TextChanged(sender As Object, e As EventArgs) Handles TextBox14.TextChanged
        Try
            ListView2.Items.Clear()
            Dim a1 As String = TextBox14.Text.Trim
            If a1 = "" Or a1.Length < 2 Then
                ListView2.Visible = False
                Exit Sub
            End If

            strSQL2 = "select * from treetable1 where trem2 like '%' + @search + '%' AND mchek = '1' or trem2 like '%' + @search + '%' AND mchek = '4' or trem2 like '%' + @search + '%' AND mchek = '5' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@search", a1)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView2.Visible = False
                Exit Sub
            ElseIf kk2 >= 0 Then
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ' This path adds the raw values, while Label4_Click adds the unit and price
                    ' with ToString.
                    item = ListView2.Items.Add(data_row2("mnumber"))
                    item.SubItems.Add(data_row2("mname"))
                    item.SubItems.Add(data_row2("unite1"))
                    item.SubItems.Add(data_row2("pro6"))
                Next
                ListView2.Visible = True
                ListView2.BringToFront()
            End If
            Dim jj As Integer = 1
            Try
                For i As Integer = 0 To ListView2.Items.Count - 1
                    If jj = 1 Then
                        ListView2.Items(i).BackColor = Color.LemonChiffon
                        jj = 2
                    ElseIf jj = 2 Then
                        ListView2.Items(i).BackColor = Color.White
                        jj = 1
                    End If
                Next
                jj = 1
            Catch ex As Exception
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5536")
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores the chosen printer's name in TextBox8, which ButtonX2_Click reads when CheckBox1 is
    ''' checked.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox8.Text = PrintDialog1.PrinterSettings.PrinterName
        End If
    End Sub

    ''' <summary>
    ''' Prints only when a name is present. With CheckBox1 checked, printing goes to the printer
    ''' named in TextBox8 using the DomainUpDown1 copy count. Otherwise the whole settings object of
    ''' pd_PrintDialog is assigned to PrintDoc, which carries along the copy count set just above.
    ''' </summary>
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click

        Try
            If TextBox3.Text.Trim = "" Then Exit Sub

            pd_PrintDialog.PrinterSettings.Copies = DomainUpDown1.Value
            If CheckBox1.Checked Then
                pd_PrintDialog.UseEXDialog = True
                pd_PrintDialog.AllowPrintToFile = False
                pd_PrintDialog.PrinterSettings.Copies = DomainUpDown1.Value
                PrintDoc.PrinterSettings.PrinterName = TextBox8.Text.Trim
                PrintDoc.PrinterSettings.Copies = DomainUpDown1.Value
                PrintDoc.Print()
            Else
                PrintDoc.PrinterSettings.PrinterName = pd_PrintDialog.PrinterSettings.PrinterName
                PrintDoc.PrinterSettings = pd_PrintDialog.PrinterSettings
                PrintDoc.Print()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5534")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Positions are read with Val, so blank or non-numeric text becomes 0. The name is drawn at x
    ''' = TextBox18 and y = TextBox20, in a rectangle exactly as wide as its measured text. The
    ''' image is drawn at x = TextBox13 and y = TextBox12, the same values that size Panel1, with
    ''' width TextBox5 and height TextBox6.
    ''' </summary>
    Private Sub PrintDocHandler(sender As Object, ev As Printing.PrintPageEventArgs) Handles PrintDoc.PrintPage
        Try
            Dim nww80 As Single = Val(TextBox20.Text.Trim)
            Dim nww70 As Single = Val(TextBox18.Text.Trim)
            Dim size_D99 As SizeF
            size_D99 = New SizeF
            Dim s111 As String = TextBox3.Text.Trim
            Dim drawFont As Font = New Font("Arial", 10, FontStyle.Bold)
            size_D99 = ev.Graphics.MeasureString(s111, drawFont)
            Dim drawBrush As SolidBrush = New SolidBrush(Me.ForeColor)
            Dim rectF1 As RectangleF = New RectangleF(nww70, nww80, size_D99.Width, size_D99.Height)
            Dim stringFormat As StringFormat = New StringFormat()
            stringFormat.Alignment = StringAlignment.Center
            Dim nww01 As Decimal = Val(TextBox6.Text.Trim())
            Dim nww10 As Decimal = Val(TextBox5.Text.Trim())
            Dim nww90 As Decimal = Val(TextBox13.Text.Trim())
            Dim nww91 As Decimal = Val(TextBox12.Text.Trim())
            ' The image is drawn only if one exists, because the preview is cleared whenever
            ' TextBox2 is blank.
            If PictureBox1.BackgroundImage IsNot Nothing Then ev.Graphics.DrawImage(PictureBox1.BackgroundImage, nww90, nww91, nww10, nww01)
            ev.Graphics.DrawString(s111, drawFont, drawBrush, rectF1, stringFormat)
            ' The font, brush and format are created once per page, so they are disposed here. An
            ' exception before this line skips the disposal.
            drawFont.Dispose()
            drawBrush.Dispose()
            stringFormat.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Resets the layout defaults to the consumer tier and a 40 by 25 panel. TextBox12_TextChanged
    ''' is called directly so Panel1 is resized even when the values were already 25 and 40, because
    ''' then no TextChanged event fires.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            ComboBox3.Text = "مستهلك"
            TextBox12.Text = 25
            TextBox13.Text = 40
            TextBox12_TextChanged(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5533")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the preview from the text in TextBox2, with TextBox6 as the height argument. The
    ''' old image is disposed only after the new one is assigned, so PictureBox1 never holds a
    ''' disposed image. Blank text clears all image slots.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            Dim oldImage As Image = PictureBox1.BackgroundImage
            If TextBox2.Text.Trim <> "" Then
                PictureBox1.BackgroundImage = Code128_01(TextBox2.Text.Trim, "A", CInt(Val(TextBox6.Text.Trim)))
            Else
                PictureBox1.ImageLocation = ""
                PictureBox1.Image = Nothing
                PictureBox1.BackgroundImage = Nothing
            End If
            If oldImage IsNot Nothing Then oldImage.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5532")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' A name change also triggers a rebuild, although the image depends only on TextBox2 and
    ''' TextBox6.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        TextBox2_TextChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Applies the toolbar colours and the layout defaults. When Status_Drarador1 is "open", it
    ''' loads the currency names into ComboBox1, preselects bas42 and enables the editing controls;
    ''' otherwise it disables them.
    ''' </summary>
    Private Sub Form255_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ToolStripButton1_Click(sender, e)
            ComboBox1.Items.Clear()
            If Status_Drarador1 = "open" Then
                strSQL1 = "select * from currency "
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                For i As Integer = "0" To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ComboBox1.Items.Add(data_row1("cname"))
                Next
                ComboBox1.Text = bas42
                PanelEx1.Enabled = True
                ListView1.Enabled = True
                ToolStripButton2.Enabled = True
                ToolStripButton3.Enabled = True
            Else
                PanelEx1.Enabled = False
                ListView1.Enabled = False
                ToolStripButton2.Enabled = False
                ToolStripButton3.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5535")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Scales the label size by 6 to get panel pixels, so a height of 25 gives 150 and a width of
    ''' 40 gives 240. A zero, negative or non-numeric value leaves that dimension unchanged.
    ''' </summary>
    Private Sub TextBox12_TextChanged(sender As Object, e As EventArgs) Handles TextBox12.TextChanged
        If Val(TextBox12.Text.Trim) > 0 Then Panel1.Height = Val(TextBox12.Text.Trim) * 6
        If Val(TextBox13.Text.Trim) > 0 Then Panel1.Width = Val(TextBox13.Text.Trim) * 6
    End Sub

    ''' <summary>
    ''' Same sizing as TextBox12_TextChanged, because either field can change the panel.
    ''' </summary>
    Private Sub TextBox13_TextChanged(sender As Object, e As EventArgs) Handles TextBox13.TextChanged
        If Val(TextBox12.Text.Trim) > 0 Then Panel1.Height = Val(TextBox12.Text.Trim) * 6
        If Val(TextBox13.Text.Trim) > 0 Then Panel1.Width = Val(TextBox13.Text.Trim) * 6
    End Sub

    ''' <summary>
    ''' Keeps Panel1 centred in Panel2. For example, a Panel2 600 wide and a Panel1 240 wide give x
    ''' = 300 - 120 = 180. Errors during layout are ignored.
    ''' </summary>
    Private Sub Panel1_Resize(sender As Object, e As EventArgs) Handles Panel1.Resize
        Try
            Panel1.Location = New Point((Panel2.Width / 2) - (Panel1.Width / 2), (Panel2.Height / 2) - (Panel1.Height / 2))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets the picture box to the stored image's size once an asynchronous load finishes.
    ''' </summary>
    Private Sub PictureBox1_LoadCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles PictureBox1.LoadCompleted
        PictureBox1.Width = resizedimage.Width
        PictureBox1.Height = resizedimage.Height
    End Sub

    ''' <summary>
    ''' Lets the user drag the preview. With no button down, the static x and y record the grab
    ''' point. While a button is held, the box moves by the offset from that point, so a grab at
    ''' (10, 5) that moves to (14, 8) shifts the box 4 right and 3 down.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        Static x As Single, y As Single
        If e.Button <> System.Windows.Forms.MouseButtons.None Then
            PictureBox1.Left = PictureBox1.Left + (e.X - x)
            PictureBox1.Top = PictureBox1.Top + (e.Y - y)
        Else
            x = e.X
            y = e.Y
        End If
    End Sub
End Class
