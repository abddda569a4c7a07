' Runs a tabbed form. Clicking a tab label (Label47, Label51, Label52 or Label53) shows that tab's
' GroupBox, hides the others, marks the tab in black and refreshes shared summary labels from
' TextBox18 and the Label9/Label12/Label101 totals. The Label52 tab also reads SQL Server stock
' tables for every material in smat, works out how many units the stock allows, rebuilds the abd
' table and shows it in DataGrid5. The action labels Label29 to Label33, also reached through
' MenuItem2 to MenuItem6, open the GroupBox4 confirmation panel with a code in op_ki, reset the
' form or close it. Mouse-move handlers underline the hovered label using fonts created once per
' form.
Imports System.Data.SqlClient
Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    Private Sub Label51_Click(sender As System.Object, e As System.EventArgs) Handles Label51.Click
        GroupBox1.Visible = False
        GroupBox11.Visible = False
        GroupBox6.Visible = True
        GroupBox2.Visible = False
        GroupBox7.Visible = False
        GroupBox3.Visible = False
        GroupBox12.Visible = False
        GroupBox13.Visible = False
        Label107.ForeColor = Color.SaddleBrown
        Label105.ForeColor = Color.SaddleBrown
        Label47.ForeColor = Color.SaddleBrown
        Label50.ForeColor = Color.SaddleBrown
        Label103.ForeColor = Color.SaddleBrown
        Label51.ForeColor = Color.Black
        Label52.ForeColor = Color.SaddleBrown
        Label53.ForeColor = Color.SaddleBrown
        Label118.Text = TextBox18.Text
        Label106.Text = TextBox18.Text
        Label40.Text = TextBox18.Text
        Label48.Text = TextBox18.Text
        Label7.Text = TextBox18.Text
        Label104.Text = TextBox18.Text
        ' Every tab handler repeats this refresh, so each tab switch recomputes the totals from
        ' the current label text. Val reads leading digits and gives 0 when there are none, so
        ' Label12 "5" and Label101 "abc" give Label20 = 5.
        Label20.Text = Val(Label12.Text) + Val(Label101.Text)
        Label117.Text = Label9.Text
        Label116.Text = Label12.Text
        Label115.Text = Label101.Text
        ' Label114 is the sum of Label9, Label12 and Label101, taken through their copies in
        ' Label117 to Label115, and Label109 and Label56 then mirror it.
        Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
        Label109.Text = Label114.Text
        Label56.Text = Label114.Text
    End Sub

    Private Sub Label52_Click(sender As System.Object, e As System.EventArgs) Handles Label52.Click
        ' v first holds the last row index of smat and is later reused to read back the running
        ' minimum. VB evaluates a For upper bound once, so reassigning v inside the loop does not
        ' change how many materials are visited.
        Dim j, s, b, m, i6, c, i, v, t, i9 As Integer
        Try
            GroupBox1.Visible = False
            GroupBox6.Visible = False
            GroupBox2.Visible = True
            GroupBox7.Visible = False
            GroupBox11.Visible = False
            GroupBox3.Visible = False
            GroupBox12.Visible = False
            GroupBox13.Visible = False
            Label107.ForeColor = Color.SaddleBrown
            Label105.ForeColor = Color.SaddleBrown
            Label47.ForeColor = Color.SaddleBrown
            Label50.ForeColor = Color.SaddleBrown
            Label51.ForeColor = Color.SaddleBrown
            Label103.ForeColor = Color.SaddleBrown
            Label52.ForeColor = Color.Black
            Label53.ForeColor = Color.SaddleBrown
            Label118.Text = TextBox18.Text
            Label106.Text = TextBox18.Text
            Label40.Text = TextBox18.Text
            Label48.Text = TextBox18.Text
            Label7.Text = TextBox18.Text
            Label104.Text = TextBox18.Text
            Label20.Text = Val(Label12.Text) + Val(Label101.Text)
            Label117.Text = Label9.Text
            Label116.Text = Label12.Text
            Label115.Text = Label101.Text
            Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
            Label109.Text = Label114.Text
            Label56.Text = Label114.Text
            Dim DA6, ss2, op1, np, un As String
            Dim D6, d4 As DataSet
            Dim d2 As DataRow
            D6 = New DataSet()
            d4 = New DataSet()
            ' abd is cleared before any row is added, so the grid bound at the end shows only this
            ' pass.
            delet_record77("abd")
            ss2 = "select * from smat where scom = @scom and snum = 0 "
            Dim KKK5 As New SqlDataAdapter(ss2, CSUD)
            ' em may be Nothing. If(em, "") turns that into an empty string before it is bound to
            ' the parameter.
            KKK5.SelectCommand.Parameters.AddWithValue("@scom", If(em, ""))
            D6 = New DataSet()
            KKK5.Fill(D6)
            v = D6.Tables(0).Rows.Count - 1
            ' With no materials the sub returns after abd was already cleared. Label125 and Label36
            ' are set to 0 and DataGrid5 is emptied first.
            If v < 0 Then Label125.Text = 0 : Label36.Text = Label125.Text : DataGrid5.DataSource = Nothing : Exit Sub
            For j = 0 To v
                d2 = D6.Tables(0).Rows(j)
                DA6 = d2.Item("material")
                ' These fields are converted to Integer or String implicitly. A DBNull value fails
                ' the conversion and control jumps to the Catch, leaving in abd only the rows
                ' inserted before it.
                i6 = d2.Item("amo")
                un = d2.Item("unite")
                np = d2.Item("stor")
                ' The material name goes through Modify_table three times, and the result is
                ' spliced into the SQL text as a table name because a table name cannot be a
                ' parameter. The store value np stays a parameter.
                op1 = Modify_table(DA6)
                op1 = Modify_table(op1)
                op1 = Modify_table(op1)
                ss2 = "select * from " & op1 & " where s_house = @house order by bdate , bnumber "
                Dim KK1 As New SqlDataAdapter(ss2, CSUD)
                KK1.SelectCommand.Parameters.AddWithValue("@house", np)
                d4 = New DataSet()
                KK1.Fill(d4)
                i9 = d4.Tables(0).Rows.Count - 1
                b = 0
                m = 0
                s = 0
                ' Totals every movement of this material in store np, so b = sum of a_in minus sum
                ' of a_out. For rows (in 10, out 0) and (in 5, out 3), b = 15 - 3 = 12. With no
                ' rows, b is 0.
                For i = 0 To i9
                    d2 = d4.Tables(0).Rows(i)
                    m = m + d2.Item("a_in")
                    s = s + d2.Item("a_out")
                Next i
                b = m - s
                ' Finds the largest count c for which i6 * c still fits in b, which is floor(b /
                ' i6) for a positive i6. With i6 = 3 and b = 10 the products are 3, 6 and 9, then
                ' 12 > 10 at c = 4, so t = 3. A negative b with a non-negative i6 exits at c = 1
                ' with t = 0.
                c = 1
                For i = 0 To 1000000
                    t = i6 * c
                    If t > b Then t = c - 1 : Exit For
                    c = c + 1
                Next i
                ' Label125 keeps the smallest t across materials, so the scarcest material limits
                ' the count. Counts 4, 2 and 7 leave 2. Label36 mirrors it.
                If j = 0 Then
                    Label125.Text = t
                    Label36.Text = Label125.Text
                Else
                    ' Reading the label back converts its text to Integer implicitly.
                    v = Label125.Text
                    If t <= v Then
                        Label125.Text = t
                        Label36.Text = Label125.Text
                    End If
                End If
                ' The row records the material's balance b (not t), together with its unit and
                ' store.
                insert_record77("abd", DA6, b, un, np)
            Next j
            Dim DA8, ss3 As String
            Dim D8, d3 As DataSet
            D8 = New DataSet()
            ss3 = "select * from  abd"
            ' abd is read through CSQD, while smat and the stock tables above are read through
            ' CSUD.
            Dim KKK7 As New SqlDataAdapter(ss3, CSQD)
            D8 = New DataSet()
            KKK7.Fill(D8)
            v = D8.Tables(0).Rows.Count - 1
            DisplayResults3()
            DataGrid5.DataSource = (D8.Tables(0))
        Catch ex As Exception
            ' Any failure in the queries or conversions lands here and is shown as a message.
            ' Controls already updated keep their new values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1481")
        End Try
    End Sub

    Private Sub Label53_Click(sender As System.Object, e As System.EventArgs) Handles Label53.Click
        GroupBox1.Visible = True
        GroupBox6.Visible = False
        GroupBox2.Visible = False
        GroupBox7.Visible = False
        GroupBox3.Visible = False
        GroupBox11.Visible = False
        GroupBox12.Visible = False
        GroupBox13.Visible = False
        Label107.ForeColor = Color.SaddleBrown
        Label105.ForeColor = Color.SaddleBrown
        Label47.ForeColor = Color.SaddleBrown
        Label50.ForeColor = Color.SaddleBrown
        Label51.ForeColor = Color.SaddleBrown
        Label52.ForeColor = Color.SaddleBrown
        Label103.ForeColor = Color.SaddleBrown
        Label53.ForeColor = Color.Black
        Label118.Text = TextBox18.Text
        Label106.Text = TextBox18.Text
        Label40.Text = TextBox18.Text
        Label48.Text = TextBox18.Text
        Label7.Text = TextBox18.Text
        Label104.Text = TextBox18.Text
        Label20.Text = Val(Label12.Text) + Val(Label101.Text)
        Label117.Text = Label9.Text
        Label116.Text = Label12.Text
        Label115.Text = Label101.Text
        Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
        Label109.Text = Label114.Text
        Label56.Text = Label114.Text
    End Sub

    ''' <summary>
    ''' Besides switching to GroupBox3, this tab resets its entry state. It clears TextBox5 and
    ''' TextBox6, puts 0 in TextBox7, selects RadioButton1 and leaves only Label63 enabled of the
    ''' four labels.
    ''' </summary>
    Private Sub Label47_Click(sender As System.Object, e As System.EventArgs) Handles Label47.Click
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = "0"
        Label63.Enabled = True
        Label140.Enabled = False
        Label62.Enabled = False
        Label131.Enabled = False
        RadioButton1.Checked = True
        RadioButton2.Checked = False

        GroupBox1.Visible = False
        GroupBox6.Visible = False
        GroupBox2.Visible = False
        GroupBox7.Visible = False
        GroupBox11.Visible = False
        GroupBox3.Visible = True
        GroupBox12.Visible = False
        GroupBox13.Visible = False
        Label107.ForeColor = Color.SaddleBrown
        Label105.ForeColor = Color.SaddleBrown
        Label47.ForeColor = Color.Black
        Label50.ForeColor = Color.SaddleBrown
        Label51.ForeColor = Color.SaddleBrown
        Label52.ForeColor = Color.SaddleBrown
        Label103.ForeColor = Color.SaddleBrown
        Label53.ForeColor = Color.SaddleBrown
        Label118.Text = TextBox18.Text
        Label106.Text = TextBox18.Text
        Label40.Text = TextBox18.Text
        Label48.Text = TextBox18.Text
        Label7.Text = TextBox18.Text
        Label104.Text = TextBox18.Text
        Label20.Text = Val(Label12.Text) + Val(Label101.Text)
        Label117.Text = Label9.Text
        Label116.Text = Label12.Text
        Label115.Text = Label101.Text
        Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
        Label109.Text = Label114.Text
        Label56.Text = Label114.Text
    End Sub

    ''' <summary>
    ''' Resets the five tab labels to the plain tabFont. Each tab's MouseMove calls this first and
    ''' then underlines itself, so only the hovered tab is underlined. The e argument is not read,
    ''' which is why callers pass Nothing.
    ''' </summary>
    Private Sub Label49_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label49.MouseMove
        Label47.Font = tabFont
        Label50.Font = tabFont
        Label51.Font = tabFont
        Label52.Font = tabFont
        Label53.Font = tabFont
    End Sub

    ''' <summary>
    ''' The fonts are built once per form and shared by the labels, so the mouse-move handlers only
    ''' swap references and create no Font per move. The tab fonts serve the tab labels, the act
    ''' fonts serve the action labels, and each U variant adds an underline.
    ''' </summary>
    Private ReadOnly tabFont As New Font("Traditional Arabic", 11, FontStyle.Bold)
    Private ReadOnly tabFontU As New Font("Traditional Arabic", 11, FontStyle.Bold Or FontStyle.Underline)
    Private ReadOnly actFont As New Font("Traditional Arabic", 14, FontStyle.Bold)
    Private ReadOnly actFontU As New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    Private ReadOnly linkFont As New Font("Traditional Arabic", 13, FontStyle.Regular)

    Private Sub Label47_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label47.MouseMove
        Label49_MouseMove(sender, Nothing)
        Label47.Font = tabFontU
    End Sub

    Private Sub Label50_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label50.MouseMove
        Label49_MouseMove(sender, Nothing)
        Label50.Font = tabFontU
    End Sub

    Private Sub Label51_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label51.MouseMove
        Label49_MouseMove(sender, Nothing)
        Label51.Font = tabFontU
    End Sub

    Private Sub Label52_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label52.MouseMove
        Label49_MouseMove(sender, Nothing)
        Label52.Font = tabFontU
    End Sub

    Private Sub Label53_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label53.MouseMove
        Label49_MouseMove(sender, Nothing)
        Label53.Font = tabFontU
    End Sub

    ''' <summary>
    ''' op_ki = 1 goes with the GroupBox4 confirmation panel. Label71 gets one of two prompts
    ''' depending on whether TextBox1 is empty, and Button6 takes focus.
    ''' </summary>
    Private Sub Label29_Click(sender As System.Object, e As System.EventArgs) Handles Label29.Click
        op_ki = 1
        GroupBox4.Visible = True
        If TextBox1.Text = "" Then Label71.Text = "هل تريد إضافة هذا النموذج" Else Label71.Text = "هل تريد إضافة هذه المجموعة"
        Button6.Select()
    End Sub

    ''' <summary>
    ''' Before asking, disables the action labels except Label33, so among the labels only closing
    ''' stays usable while the op_ki = 2 prompt is open. Here Button5 takes focus instead of
    ''' Button6.
    ''' </summary>
    Private Sub Label30_Click(sender As System.Object, e As System.EventArgs) Handles Label30.Click
        Label29.Enabled = False
        Label32.Enabled = False
        Label31.Enabled = False
        Label33.Enabled = True
        Label30.Enabled = False
        op_ki = 2
        GroupBox4.Visible = True
        If TextBox1.Text = "" Then Label71.Text = "هل تريد حذف هذا النموذج" Else Label71.Text = "هل تريد حذف هذه المجموعة"
        Button5.Select()
    End Sub

    ''' <summary>
    ''' Same prompt flow as Label29_Click but with op_ki = 3. The action labels stay enabled and
    ''' Button5 takes focus.
    ''' </summary>
    Private Sub Label31_Click(sender As System.Object, e As System.EventArgs) Handles Label31.Click
        op_ki = 3
        GroupBox4.Visible = True
        If TextBox1.Text = "" Then Label71.Text = "هل تريد تعديل هذا النموذج" Else Label71.Text = "هل تريد تعديل هذه المجموعة"
        Button5.Select()
    End Sub

    ''' <summary>
    ''' Returns the form to a blank entry state. It clears inputs and totals, leaves only the
    ''' Label29/MenuItem2 action enabled, refills four tables through fill_in with -1 and then
    ''' applies the user's permission flags.
    ''' </summary>
    Private Sub Label32_Click(sender As System.Object, e As System.EventArgs) Handles Label32.Click
        Label63.Enabled = True
        Label62.Enabled = False
        Label140.Enabled = False
        Label131.Enabled = False
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = "0"
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = "0"
        TextBox16.Text = ""
        TextBox9.Text = ""
        TextBox13.Text = ""
        TextBox14.Text = ""
        TextBox18.Text = ""
        TextBox19.Text = ""
        ' Label9 and Label12 are zeroed before Label51_Click runs below, so the totals it
        ' recomputes become 0 plus whatever Label101 holds, since Label101 is not reset.
        Label9.Text = "0"
        Label12.Text = "0"
        Label17.Text = "0"
        Label20.Text = "0"
        Label23.Text = "0"
        Label36.Text = "0"
        Label44.Text = "0"
        Label46.Text = "0"
        Label48.Text = ""
        Label56.Text = "0"
        Label7.Text = TextBox18.Text
        Label48.Text = TextBox18.Text
        Label104.Text = TextBox18.Text
        Label118.Text = TextBox18.Text
        Label100.Text = TextBox18.Text
        Label133.Text = TextBox18.Text
        Label137.Text = TextBox18.Text
        Label40.Text = TextBox18.Text
        ComboBox2.Text = ""
        ComboBox3.Text = ""
        RadioButton1.Checked = True
        RadioButton2.Checked = False
        MenuItem2.Enabled = True
        Label29.Enabled = True
        MenuItem3.Enabled = False
        Label30.Enabled = False
        MenuItem4.Enabled = False
        Label31.Enabled = False
        MenuItem5.Enabled = False
        Label32.Enabled = False
        ' When GroupBox7 is not the visible panel, the form is first switched to the GroupBox6 tab
        ' through Label51_Click, and then TextBox18 gets focus.
        If GroupBox7.Visible = True Then
            TextBox1.Focus()
        Else
            Label51_Click(sender, e)
            TextBox18.Focus()
        End If
        fill_in("smat", -1)
        fill_in("sbon", -1)
        fill_in("ranom", -1)
        fill_in("spromat", -1)
        ' The totals are set to 0 again after Label51_Click and the fill_in calls, so they end at
        ' 0.
        Label9.Text = 0
        Label44.Text = 0
        Label12.Text = 0
        Label17.Text = 0
        Label20.Text = 0
        Label36.Text = 0
        TextBox4.Text = 0
        ' The permission checks come last so that a zero flag overrides the Enabled = True set
        ' above. uempa, uempd and uempu each gate one action label together with its menu item.
        If uempa = 0 Then Label29.Enabled = False : MenuItem2.Enabled = False
        If uempd = 0 Then Label30.Enabled = False : MenuItem3.Enabled = False
        If uempu = 0 Then Label31.Enabled = False : MenuItem4.Enabled = False
    End Sub

    Private Sub Label33_Click(sender As System.Object, e As System.EventArgs) Handles Label33.Click
        Me.Close()
    End Sub

    Private Sub Label29_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label29.MouseMove
        PictureBox2_MouseMove(sender, e)
        Label29.Font = actFontU
    End Sub

    Private Sub Label30_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label30.MouseMove
        PictureBox2_MouseMove(sender, e)
        Label30.Font = actFontU
    End Sub

    Private Sub Label31_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label31.MouseMove
        PictureBox2_MouseMove(sender, e)
        Label31.Font = actFontU
    End Sub

    Private Sub Label32_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label32.MouseMove
        PictureBox2_MouseMove(sender, e)
        Label32.Font = actFontU
    End Sub

    Private Sub Label33_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label33.MouseMove
        PictureBox2_MouseMove(sender, e)
        Label33.Font = actFontU
    End Sub

    ''' <summary>
    ''' Resets the five action labels to the plain actFont. Each action label's MouseMove calls this
    ''' and then underlines itself, and moving over PictureBox2 removes any underline.
    ''' </summary>
    Private Sub PictureBox2_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseMove
        Label29.Font = actFont
        Label30.Font = actFont
        Label31.Font = actFont
        Label32.Font = actFont
        Label33.Font = actFont
    End Sub

    ''' <summary>
    ''' Each menu item calls the matching label handler directly. The menu path is therefore
    ''' governed by the menu item's own Enabled state, which Label32_Click sets alongside the
    ''' label's.
    ''' </summary>
    Private Sub MenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem2.Click
        Label29_Click(sender, e)
    End Sub

    Private Sub MenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem3.Click
        Label30_Click(sender, e)
    End Sub

    Private Sub MenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem4.Click
        Label31_Click(sender, e)
    End Sub

    Private Sub MenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem5.Click
        Label32_Click(sender, e)
    End Sub

    Private Sub MenuItem6_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem6.Click
        Label33_Click(sender, e)
    End Sub

End Class
