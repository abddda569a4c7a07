' Customer contract lookup and a reset for new entries, both on one form. Pressing Return in
' TextBox7 finds the customer in drarador33 by the trimmed code (taa09). It fills the text boxes
' and labels from that row and from the latest active row sharing its taa01. It then restyles the
' form by contract type (taa28) and marks the contract open or expired against taa27.
' ToolStripButton1 clears every field and proposes the next number from libraa03. Both handlers
' share the numbered adapter, data-set and row fields and the two menu colour tables, and each
' replaces whatever the other last left in them.
Imports System.Data.SqlClient

Partial Public Class Form151
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel8 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel9 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Two colour tables for the tool-strip renderers: mnuColoring is the plain look used by the
    ''' reset and by most lookup branches, while mnuColoring1 is applied only in the highlighted
    ''' branch of the lookup.
    ''' </summary>
    Private mnuColoring As New MenuColoring
    Private mnuColoring1 As MenuColoring1
    ''' <summary>
    ''' Query state is kept in fields numbered by query: set 1 for the next-number query, set 3 for
    ''' the lookup by code and set 4 for the follow-up lookup. Each run replaces its adapter, data
    ''' set and row, and the matching kk field holds the last row index, or -1 when nothing came
    ''' back.
    ''' </summary>
    Private data_adapter4, data_adapter3, data_adapter1 As SqlDataAdapter
    Private data_set4, data_set3, data_set1 As DataSet
    Private data_row4, data_row3, data_row1 As DataRow
    Private strSQL4, strSQL3, strSQL1 As String
    Private kk4, kk3, kk1 As Integer
    ''' <summary>
    ''' taab is the proposed next number, and bba holds the same value after it is read back from
    ''' ToolStripTextBox1.
    ''' </summary>
    Private taab As Integer
    Private bba As Integer
    Private boi As String
    Private dooo1 As Integer
    ''' <summary>
    ''' The reset sets case_open to 0; the string "0" converts implicitly to the integer.
    ''' </summary>
    Private case_open As Integer

    Private Sub ToolStripButton11_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Escape hides ListView1 and clears TextBox1. Return runs the lookup. Other keys do neither,
    ''' but every key still reaches the ComboBox4 call at the end.
    ''' </summary>
    Private Sub TextBox7_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Escape) Then
                If ListView1.Visible = True Then ListView1.Visible = False
                TextBox1.Text = ""
            ElseIf e.KeyChar = ChrW(Keys.Return) Then
                ' The customer code is trimmed and passed as a parameter. If several drarador33 rows
                ' share it, the last row returned is used. With no ORDER BY, which row comes last
                ' is not fixed.
                strSQL3 = "select * from drarador33 where taa09 = @taa09 "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa09", Trim(TextBox7.Text))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' Count minus one is the index of the last row; for example, 3 rows give kk3 = 2,
                ' and no rows give -1, which skips the whole fill below.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' dooo1 is set to 1 just before the TextBox1 write and again before the
                    ' TextBox2 write, so it holds 1 at each of those writes.
                    dooo1 = "1"
                    TextBox1.Text = data_row3.Item("taa06")
                    dooo1 = "1"
                    TextBox2.Text = data_row3.Item("taa07")
                    Label16.Text = data_row3.Item("taa01")
                    ' Only rows of the same taa01 with taa24 = '1' are read, sorted by taa27, so
                    ' the last row taken below is the one with the greatest taa27.
                    strSQL4 = "select * from drarador33 where taa01 = @taa01 and taa24 = '1' order by taa27"
                    data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@taa01", data_row3.Item("taa01"))
                    data_set4 = New DataSet
                    data_adapter4.Fill(data_set4)
                    ' If no active row exists, the labels from Label9 to Label50 and the form
                    ' styling keep whatever the previous lookup or reset left there.
                    kk4 = data_set4.Tables(0).Rows.Count - 1
                    If kk4 >= 0 Then
                        data_row4 = data_set4.Tables(0).Rows(kk4)
                        Label9.Text = data_row4.Item("taa09")
                        Label34.Text = data_row4.Item("taa10")
                        Label32.Text = data_row4.Item("taa28")
                        Label1.Text = data_row4.Item("taa06")
                        Label29.Text = data_row4.Item("taa11")
                        Label43.Text = data_row4.Item("taa12")
                        Label41.Text = data_row4.Item("taa13")
                        Label40.Text = data_row4.Item("taa14")
                        Label50.Text = data_row4.Item("taa25")
                        ' Only the "عقد تميز" value can switch on the red label, LemonChiffon
                        ' background, mnuColoring1 renderers, VS2005 panel style and visible
                        ' picture. The other two listed values set the plain look, and any other
                        ' taa28 value changes no styling.
                        If data_row4.Item("taa28") = "عقد ترخيص" Then
                            Label32.ForeColor = Color.Black
                            Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
                            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
                            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
                            PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
                            PictureBox1.Visible = False
                        ElseIf data_row4.Item("taa28") = "عقد تميز" Then
                            ' The highlighted look also requires taa27 to be on or after new_date;
                            ' otherwise this type gets the same plain look as the other two.
                            If data_row4.Item("taa27") >= new_date Then
                                Label32.ForeColor = Color.Red
                                Me.BackColor = Color.LemonChiffon
                                ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring1)
                                ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring1)
                                PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
                                PictureBox1.Visible = True
                            Else
                                Label32.ForeColor = Color.Black
                                Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
                                ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
                                ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
                                PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
                                PictureBox1.Visible = False
                            End If
                        ElseIf data_row4.Item("taa28") = "عقد محاسبة" Then
                            Label32.ForeColor = Color.Black
                            Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
                            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
                            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
                            PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
                            PictureBox1.Visible = False
                        End If
                        ' Pending window messages are processed here so the restyled form repaints
                        ' before the remaining labels are filled.
                        Application.DoEvents()
                    End If
                    ' These fields come from the row matched by code (data_row3), not from the
                    ' active row, so both rows can feed the display when they differ.
                    Label21.Text = data_row3.Item("taa08")
                    Label38.Text = data_row3.Item("taa21")
                    Label37.Text = data_row3.Item("taa22")
                    ' The box is rewritten with the stored code, so the trimmed input is replaced
                    ' by the value kept in drarador33.
                    TextBox7.Text = data_row3.Item("taa09")
                    ' The current time is formatted as yyyy/MM/dd. With this format, the slashes
                    ' follow the current culture's date separator.
                    Dim now_date As String = Format((New DateTimePicker With {.Value = Now}).Value, "yyyy/MM/dd")
                    Label15.Text = data_row3.Item("taa27")
                    ' This is a text comparison, so it follows date order only when taa27 has the
                    ' same zero-padded form: month "03" sorts before "11" because "0" < "1". An
                    ' equal date counts as expired.
                    If now_date < data_row3.Item("taa27") Then
                        Label19.Text = "عقد مفتوح"
                        Label19.ForeColor = Color.DarkGreen
                        Label15.ForeColor = Color.DarkGreen
                    Else
                        Label19.Text = "عقد منتهي"
                        Label19.ForeColor = Color.Red
                        Label15.ForeColor = Color.Red
                    End If
                    ' The suggestion list is cleared and hidden only when a match was found.
                    ' TextBox7 gets focus here, but the steps below move it on.
                    ListView1.Items.Clear()
                    ListView1.Visible = False
                    TextBox7.Select()
                    TextBox7.Focus()
                End If
                ' These steps run after every Return, found or not: both lists are hidden and
                ' focus ends in TextBox6.
                ListView1.Visible = False
                ListView2.Visible = False
                TextBox6.Select()
            End If
            ' The ComboBox4 handler runs after every key press, passing the key-press arguments as
            ' its plain EventArgs.
            ComboBox4_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            ' Any exception in the lookup, including a database or column-conversion error, stops
            ' the remaining steps and shows its message under code A4127.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Contoso Apps - A4127")
        End Try
    End Sub


    ''' <summary>
    ''' Resets the form for a new entry. It restores the plain styling, proposes the next number,
    ''' sets both pickers to now, clears the display fields, and puts focus in TextBox7 for the
    ''' lookup.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ToolStripLabel4.Text = user_name
            ToolStripLabel9.Text = ""
            Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            PictureBox1.Visible = False
            PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
            Application.DoEvents()
            ' Only the row with the highest taa01 is fetched, because the next number is derived
            ' from it alone.
            strSQL1 = "select top 1 * from libraa03 order by taa01 DESC"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Val reads the leading numeric part of taa01 and one is added; for example, "41"
                ' gives 42. An empty table starts at 1.
                taab = Val(data_row1.Item("taa01"))
                taab = taab + 1
            Else
                taab = 1
            End If
            ToolStripTextBox1.Text = taab
            ' The number goes through the tool-strip text and back into bba, so bba equals taab
            ' once the text converts.
            bba = ToolStripTextBox1.Text
            boi = "n"
            ToolStripLabel5.Visible = False
            DateTimePicker1.Value = Now()
            DateTimePicker2.Value = Now()
            Label29.Text = ""
            TextBox1.Text = ""
            TextBox2.Text = ""
            Label1.Text = ""
            Label16.Text = ""
            Label9.Text = ""
            Label34.Text = ""
            Label32.Text = ""
            Label35.Text = ""
            ' TextBox4 starts at "0", and Label52 takes the value of bas42.
            TextBox4.Text = "0"
            Label52.Text = bas42
            Label43.Text = ""
            Label41.Text = ""
            Label40.Text = ""
            Label50.Text = ""
            TextBox7.Text = ""
            Label21.Text = ""
            Label15.Text = ""
            Label19.Text = ""
            Label38.Text = ""
            Label37.Text = ""
            TextBox6.Text = ""
            ' The first text is overwritten at once, so ComboBox1 ends up empty.
            ComboBox1.Text = "هاتف الدعم الفني"
            ComboBox1.Text = ""
            ' ComboBox3 needs at least one item and ComboBox4 at least two; otherwise indexing
            ' throws, and the catch skips every reset step after that point.
            ComboBox3.Text = ComboBox3.Items(0)
            ComboBox2.Text = ""
            TextBox3.Text = ""
            Label28.Text = ""
            case_open = "0"
            TextBox7.Select()
            CheckBox1.Checked = True
            ComboBox4.Text = ComboBox4.Items(1)
            Label35.ForeColor = Color.DarkGreen
        Catch ex As Exception
            ' A failure anywhere in the reset, including the libraa03 query, is reported under
            ' code A4205, and the fields after the failing step keep their old values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Contoso Apps - A4205")
        End Try
    End Sub

End Class
