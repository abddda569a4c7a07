' Switches Form56 between panels through three clickable tab labels, and each of them also
' refreshes totals kept in label texts. Label56 passes the total along: the tab handlers and
' Label140_Click write a sum there, and TextBox7_TextChanged reads it and multiplies it by a
' quantity into Label130. Label140_Click resets the entry fields for a new record numbered through
' get_number. Two helpers write rows with parameterized INSERT commands on a new connection from
' CSUD and show any failure in a message box instead of raising it.
Partial Class Form56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows only GroupBox11 and marks Label103 as the active tab by painting it black while the
    ''' other tab labels return to SaddleBrown. The Label105 and Label107 handlers repeat every step
    ''' below, so a change to this refresh must be made in all three.
    ''' </summary>
    Private Sub Label103_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label103.Click
        GroupBox1.Visible = False
        GroupBox6.Visible = False
        GroupBox2.Visible = False
        GroupBox11.Visible = True
        GroupBox3.Visible = False
        GroupBox7.Visible = False
        GroupBox12.Visible = False
        GroupBox13.Visible = False
        Label107.ForeColor = Color.SaddleBrown
        Label105.ForeColor = Color.SaddleBrown
        Label47.ForeColor = Color.SaddleBrown
        Label103.ForeColor = Color.Black
        Label50.ForeColor = Color.SaddleBrown
        Label51.ForeColor = Color.SaddleBrown
        Label52.ForeColor = Color.SaddleBrown
        Label53.ForeColor = Color.SaddleBrown

        ' The same TextBox18 text goes into six labels, so each panel shows it whichever tab is
        ' open.
        Label118.Text = TextBox18.Text
        Label106.Text = TextBox18.Text
        Label40.Text = TextBox18.Text
        Label48.Text = TextBox18.Text
        Label7.Text = TextBox18.Text
        Label104.Text = TextBox18.Text

        ' Val reads leading digits with "." as the decimal point and gives 0 for empty text, so
        ' Label12 "10" and Label101 "2.5" give 12.5.
        Label20.Text = Val(Label12.Text) + Val(Label101.Text)

        Label117.Text = Label9.Text
        Label116.Text = Label12.Text
        Label115.Text = Label101.Text

        ' With Label9 "5" and the figures above, Label114 becomes 17.5. The Double is turned into
        ' text in the current culture, which is why TextBox7_TextChanged tries Double.TryParse on
        ' Label56 before Val.
        Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
        Label109.Text = Label114.Text
        Label56.Text = Label114.Text

    End Sub

    Private Sub Label103_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label103.MouseMove
        Dim e2 As System.Windows.Forms.MouseEventArgs
        ' Label49_MouseMove runs first, with a MouseEventArgs variable that was never assigned,
        ' and only then does Label103 get tabFontU, so this font is the one left after that call
        ' returns.
        Label49_MouseMove(sender, e2)
        Label103.Font = tabFontU

    End Sub

    ''' <summary>
    ''' Same refresh as Label103_Click, with GroupBox12 shown and Label105 painted black.
    ''' </summary>
    Private Sub Label105_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label105.Click
        GroupBox1.Visible = False
        GroupBox6.Visible = False
        GroupBox2.Visible = False
        GroupBox11.Visible = False
        GroupBox3.Visible = False
        GroupBox7.Visible = False
        GroupBox12.Visible = True
        GroupBox13.Visible = False
        Label107.ForeColor = Color.SaddleBrown
        Label47.ForeColor = Color.SaddleBrown
        Label103.ForeColor = Color.SaddleBrown
        Label105.ForeColor = Color.Black
        Label50.ForeColor = Color.SaddleBrown
        Label51.ForeColor = Color.SaddleBrown
        Label52.ForeColor = Color.SaddleBrown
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
    ''' Same refresh as Label103_Click, with GroupBox13 shown and Label107 painted black.
    ''' </summary>
    Private Sub Label107_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label107.Click
        GroupBox1.Visible = False
        GroupBox6.Visible = False
        GroupBox2.Visible = False
        GroupBox11.Visible = False
        GroupBox3.Visible = False
        GroupBox7.Visible = False
        GroupBox12.Visible = False
        GroupBox13.Visible = True
        Label47.ForeColor = Color.SaddleBrown
        Label105.ForeColor = Color.SaddleBrown
        Label103.ForeColor = Color.SaddleBrown
        Label107.ForeColor = Color.Black
        Label50.ForeColor = Color.SaddleBrown
        Label51.ForeColor = Color.SaddleBrown
        Label52.ForeColor = Color.SaddleBrown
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

    Private Sub TextBox7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        ' Total times quantity. The total is read in the current locale, as it was written; Val
        ' always reads "." as the decimal point for the quantity, so 17.5 and "3" give 52.5, and
        ' "3x" counts as 3.
        Dim total As Double
        ' Empty text makes TryParse fail and Val then gives 0, so an empty Label56 turns any
        ' quantity into 0.
        If Not Double.TryParse(Label56.Text, total) Then total = Val(Label56.Text)
        Label130.Text = total * Val(TextBox7.Text)
    End Sub


    Private Sub Label140_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label140.Click
        ' Label20 holds Label12 plus Label101, so adding Label9 repeats the tab handlers' total.
        ' It is written before TextBox7 is reset so that the TextChanged handler works from this
        ' total.
        Label56.Text = Val(Label20.Text) + Val(Label9.Text)
        get_number("billx")
        ' new_number is read only after get_number("billx") returns and becomes the number shown
        ' in Label132.
        Label132.Text = new_number
        TextBox5.Text = ""
        TextBox6.Text = ""
        ' Setting "0" fires TextBox7_TextChanged only if the text changes, which drops Label130 to
        ' 0. If TextBox7 already held "0", Label130 keeps its value.
        TextBox7.Text = "0"
        Label63.Enabled = True
        ' Label140 disables itself, so this reset cannot be repeated until it is enabled again.
        Label140.Enabled = False
        Label62.Enabled = False
        Label131.Enabled = False
        RadioButton1.Checked = True
        RadioButton2.Checked = False
    End Sub

    ''' <summary>
    ''' Inserts one row of 78 string values. The statement names no columns, so values fill the
    ''' table's columns by position and the table must have 78 columns in that order. The table name
    ''' is concatenated into the SQL because a parameter cannot stand for a table name.
    ''' </summary>
    Sub insert_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                       ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String,
                       ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
                       ByVal t11 As String, ByVal t12 As String, ByVal t13 As String,
                       ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String,
                       ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String,
                       ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String,
                       ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String,
                       ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String,
                       ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String,
                       ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String,
                       ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String,
                       ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String,
                       ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String,
                       ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String,
                       ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String,
                       ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String,
                       ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String,
                       ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String,
                       ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String,
                       ByVal t78 As String)
        Dim strCmd As String
        Dim oCom As SqlClient.SqlCommand
        oCmd = New SqlClient.SqlCommand

        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                                  t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78}
        ' Index 0 gives "@p1" and index 77 gives "@p78". The same array names both the SQL
        ' placeholders and the parameters, which keeps them in step.
        Dim names(values.Length - 1) As String
        For i As Integer = 0 To values.Length - 1
            names(i) = "@p" & (i + 1)
        Next
        strCmd = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"

        ' oCom runs on the connection created for the oCmd field, so opening and closing
        ' oCmd.Connection governs this insert.
        oCom = New SqlClient.SqlCommand(strCmd, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            ' A Nothing argument is sent as an empty string, so every placeholder gets a value.
            oCom.Parameters.AddWithValue(names(i), If(values(i), ""))
        Next

        Try
            oCmd.Connection.Open()
            oCom.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1947")
        Finally
            ' Finally closes the connection whether the insert succeeded or failed.
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Inserts six values by position. The integers t1 and t3 are sent as text through CStr, so 7
    ''' becomes "7" and any conversion to the column type is left to the database.
    ''' </summary>
    Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        Dim strCmd As String
        Dim oCom As SqlClient.SqlCommand
        oCmd = New SqlClient.SqlCommand

        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        strCmd = "insert into " & table_name & " values ( @p1,@p2,@p3,@p4,@p5,@p6)"

        oCom = New SqlClient.SqlCommand(strCmd, oCmd.Connection)
        oCom.Parameters.AddWithValue("@p1", CStr(t1))
        oCom.Parameters.AddWithValue("@p2", If(t2, ""))
        oCom.Parameters.AddWithValue("@p3", CStr(t3))
        oCom.Parameters.AddWithValue("@p4", If(t4, ""))
        oCom.Parameters.AddWithValue("@p5", If(t5, ""))
        oCom.Parameters.AddWithValue("@p6", If(t6, ""))

        Try
            oCmd.Connection.Open()
            oCom.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


    Private Sub DataGrid2_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid2.Navigate

    End Sub
End Class
