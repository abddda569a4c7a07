' Drives a purchase-invoice screen: loading and navigating invoices, pricing item lines, managing
' an attached photo, and staging print data. Form115_Load reads shared settings to fill the
' account lists, check that stores exist and show or hide columns. It then either calls
' ToolStripButton1_Click or puts a number in ToolStripTextBox1 and calls ToolStripTextBox1_Leave.
' The next and last buttons and the Enter key reach that same Leave handler. Get_price returns
' nothing and leaves its results in shared fields (d_price, cost, Pvat, vat_k). The database
' helpers each open a fresh connection kept in the shared oCmd field and close it in Finally.
Imports System.Data.SqlClient
Imports System.IO


Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the box's current size as width, the letter X, then height; a 640 by 480 box gives
    ''' "640X480".
    ''' </summary>
    Private Sub PictureBox2_Resize(sender As Object, e As EventArgs) Handles PictureBox2.Resize
        Try
            Dim i9 As Integer = PictureBox2.Width
            Dim j9 As Integer = PictureBox2.Height
            Label62.Text = i9 & "X" & j9
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5147")
        End Try
    End Sub
    ''' <summary>
    ''' A double-click on the photo runs ButtonX6's click code, passing the mouse arguments on as
    ''' its EventArgs.
    ''' </summary>
    Private Sub PictureBox5_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox5.MouseDoubleClick
        ButtonX6_Click(sender, e)
    End Sub
    Private Sub PictureBox5_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox5.MouseDown
        ' Only a right-button press reaches ButtonX7's handler; left and middle presses do nothing
        ' here.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ButtonX7_Click(sender, e)
        End If
    End Sub
    Private Sub ButtonX5_Click(sender As Object, e As EventArgs) Handles ButtonX5.Click
        Try
            ' Label60 holds the key of the shown photo row, so it is read before the labels are
            ' blanked below.
            Dim xno As String = Label60.Text
            ' The row is deleted first. Delet_record89 reports its own failures and returns
            ' normally, so the clearing below still runs after a failed delete.
            Delet_record89("drarador_ph03", "taa01", xno)

            Me.PictureBox5.ImageLocation = ""
            Me.PictureBox5.Image = Nothing
            TextBox12.Text = ""
            TextBox13.Text = ""
            Label60.Text = ""
            Label59.Text = ""
            Label58.Text = ""

            ' Once the screen is cleared, shrink_data runs on data_base_name and then
            ' Process6_Exited is called directly with this click's sender and arguments.
            Call shrink_data(data_base_name)
            Process6_Exited(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5732")
        End Try
    End Sub


    Public Sub Delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New System.Data.SqlClient.SqlCommand With {
            .Connection = New System.Data.SqlClient.SqlConnection(CSUD)
        }
        Dim strSQL As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        ' cmd is a separate command that borrows only oCmd's connection; Finally closes that
        ' connection whether or not the delete succeeded.
        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, CObj(DBNull.Value)))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5733")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click
        Try
            SaveFileDialog1.Title = "حفظ باسم"
            SaveFileDialog1.InitialDirectory = "c:\"
            SaveFileDialog1.Filter = "JPG file|*.jpg"

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Splitting the chosen name into folder and file and joining them again with
                ' Path.Combine gives back the dialog's full path. Combine adds no second separator
                ' after the backslash appended here.
                Dim sPath As String = Path.GetDirectoryName(SaveFileDialog1.FileName)
                sPath = sPath & "\"
                Dim sFile As String = Path.GetFileName(SaveFileDialog1.FileName)
                If Not (Me.PictureBox5.Image Is Nothing) Then
                    ' The image is written in JPEG format to match the .jpg name.
                    ' With no image, nothing is written and no message appears.
                    Me.PictureBox5.Image.Save(Path.Combine(sPath, sFile), System.Drawing.Imaging.ImageFormat.Jpeg)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5734")
        End Try
    End Sub

    Private Sub ButtonX4_Click(sender As Object, e As EventArgs) Handles ButtonX4.Click
        Try
            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The printer chosen in the dialog is copied onto PrintDocument1 before Print; on
                ' Cancel nothing is printed.
                PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5734")
        End Try
    End Sub
    ''' <summary>
    ''' Returns, as text, the taa01 of the last drarador50 row that links to document t1, or "" when
    ''' there is none. On an exception the message A5736 is shown and the function ends without a
    ''' Return, so the caller gets Nothing.
    ''' </summary>
    Function chikk1(t1 As String)
        Try
            ' AND binds tighter than OR, so a row matches when taa35 holds the literal and taa36
            ' equals t1, or when taa39 holds it and taa40 equals t1. The same @t1 parameter serves
            ' both halves.
            strSQL4 = "select * from drarador50 where taa35 = 'فاتورة مشتريات' and taa36 = @t1 or taa39 = 'فاتورة مشتريات' and taa40 = @t1 order by taa01"
            Dim adapter As New System.Data.SqlClient.SqlDataAdapter(strSQL4, CSUD)
            adapter.SelectCommand.Parameters.AddWithValue("@t1", If(t1, CObj(DBNull.Value)))
            data_adapter4 = adapter
            data_set4 = New System.Data.DataSet
            data_adapter4.Fill(data_set4)
            ' Rows come ordered by taa01, so the last index kk4 gives the row that sorts highest;
            ' an empty result gives kk4 = -1 and the "" branch.
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ' Val reads the leading number and the result is turned back into text, so "00012"
                ' comes out as "12" and text with no leading digits as "0".
                Dim s2 As String = Val(data_row4.Item("taa01"))
                Return s2
            Else
                Return ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5736")
        End Try
    End Function
    Private Sub ButtonX11_Click(sender As Object, e As EventArgs) Handles ButtonX11.Click
        Try
            ' A blank or all-space Label68 leaves without opening anything.
            If Label68.Text.Trim = "" Then
                Exit Sub
            End If
            Dim x9 As New Form256
            ' number is a shared value set before Form256 is shown; this form's own Load reads
            ' number the same way and then resets it to "".
            number = Label68.Text.Trim
            Call x9.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5637")
        End Try
    End Sub

    Private Sub Form115_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            ' Each box is centred by half the form size minus half its own size; a form 800 wide
            ' with a panel 300 wide gives x = 400 - 150 = 250. Odd halves are rounded when the
            ' Double result becomes a Point coordinate.
            Panel3.Location = New Point(Me.Width / 2 - Panel3.Width / 2, Me.Height / 2 - Panel3.Height / 2)

            GroupBox23.Location = New Point(Me.Width / 2 - GroupBox23.Width / 2, Me.Height / 2 - GroupBox23.Height / 2)
            GroupBox22.Location = New Point(Me.Width / 2 - GroupBox22.Width / 2, Me.Height / 2 - GroupBox22.Height / 2)

        Catch ex As Exception

        End Try
    End Sub

    ' ---- Handlers and routines as in the sibling invoice named in each summary. ----

    ''' <summary>
    ''' Sets the screen up as Form241's setup does for purchase returns: title, search mode, the
    ''' account lists and the purchase accounts, stores, column choices, then a new invoice or the
    ''' one asked for in number; logs the entry in libraa21.
    ''' </summary>
    Private Sub Form115_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try

            ' Both tool strips share the one mnuColoring1 colour table.
            Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring1)
            Me.ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring1)


            ' Settings "1" and "3" get the Arabic title and "2" the English one; any other value
            ' keeps the designer's title.
            If close_lan = "1" Or close_lan = "3" Then
                Me.Text = "فاتورة مشتريات " & comp_name

            ElseIf close_lan = "2" Then
                Me.Text = "Purchase invoice " & comp_name

            End If


            ' Form_Load115 is 1 for as long as Load runs and is set back to 0 at its end. The
            ' no-stores exit and any exception leave it at 1.
            Form_Load115 = 1

            ' The search mode lives in the user's registry settings; any stored value other than
            ' "1", "2" or "3", including a missing one, is replaced by 1 both in the registry and
            ' in serch1 and serch_name1.
            serch_name1 = GetSetting("Drarador", "ranom", "flat55", "")

            If serch_name1 = "1" Or serch_name1 = "2" Or serch_name1 = "3" Then

            Else
                SaveSetting("Drarador", "ranom", "flat55", 1)

                serch1 = "1"
                serch_name1 = "1"

            End If

            If serch_name1 = "1" Then
                RadioButton6.Checked = True

            ElseIf serch_name1 = "2" Then
                RadioButton7.Checked = True

            ElseIf serch_name1 = "3" Then
                RadioButton8.Checked = True


            End If

            ' Logs an open event in libraa21 with the date as yyyy/MM/dd and the time in both
            ' 12-hour and 24-hour forms, along with user, machine and address details.
            Call Insert_record_user("libraa21", 1, Format(Now(), "yyyy/MM/dd"), Format(Now(), "hh:mm tt"), Format(Now(), "HH:mm"), user_name, "دخول", "Open", "فواتير المشتريات", "Purchase invoice", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

            ' An empty number means no invoice was asked for and becomes 0. Non-numeric text makes
            ' CInt throw, which ends Load through A5226.
            If number = "" Then
                number = 0

            End If


            now_number_bill115 = CInt(number)
            ' number is cleared once it has been copied, so a later opening of this form does not
            ' reuse a stale invoice number.
            number = ""
            Call ToolStripCombo2()

            Call Lod_c4()

            Try
                ComboBox7.Items.Clear()
                ComboBox8.Items.Clear()
                ComboBox9.Items.Clear()

                ' First pass: accounts with aend '3' and cchek '0', ordered by fraction, go into
                ' ComboBox7, ComboBox8 and ComboBox9. Each pass has its own Try, so a failed query
                ' skips only its own lists.
                strSQL2 = "select * from treetable where aend = '3' AND cchek = '0' order by fraction "

                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)

                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                For I As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(I)

                    ComboBox7.Items.Add(data_row2.Item("acom"))

                    ComboBox8.Items.Add(data_row2.Item("acom"))
                    ComboBox9.Items.Add(data_row2.Item("acom"))
                Next

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4895")

            End Try
            Try
                ' ComboBox9 is cleared again, so its entries from the first pass are replaced by
                ' the wider set below.
                ComboBox9.Items.Clear()
                ComboBox11.Items.Clear()


                ' With AND before OR, this matches aend '3' with cchek 0, and aend '1' with cchek
                ' 0 or 1.
                strSQL2 = "select * from treetable where aend = '3' AND cchek = 0 or aend = '1' AND cchek = 0 or aend = '1' AND cchek = 1 order by fraction "

                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)

                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                For I As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(I)

                    ComboBox9.Items.Add(data_row2.Item("acom"))

                    ComboBox11.Items.Add(data_row2.Item("acom"))
                Next

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5229")

            End Try
            ' Default accounts and the payment kind come from shared settings. Setting Text works
            ' even when the value is not one of the loaded items.
            ComboBox7.Text = m_buy
            ComboBox8.Text = m_fdis_b
            ComboBox11.Text = bas37
            ComboBox9.Text = m_tran_b
            ComboBox10.Text = paybox

            ComboBox4.Text = paybox
            ComboBox1.Text = dpayw

            strSQL2 = "select * from stores1 order by sdef asc"

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)

            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' No stores defined: the user is told, this form is closed, stor is set to 1, the
            ' store screen Form62 is shown, and nothing below runs.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Dim vFrm2 = New Form62
                Me.Close()

                stor = 1
                vFrm2.Show()

                Exit Sub
            End If

            Call Lode_comb2()
            Call Lode_comb3()
            ' aml "0" hides and "1" shows ComboBox3, TextBox1 and their labels. TextBox1 is the
            ' divisor Get_price applies to every price, so it must hold a non-zero number either
            ' way.
            If aml = "0" Then

                ComboBox3.Visible = False
                TextBox1.Visible = False
                Label3.Visible = False
                Label9.Visible = False

            ElseIf aml = "1" Then

                ComboBox3.Visible = True
                TextBox1.Visible = True
                Label3.Visible = True
                Label9.Visible = True

            End If
            ' An empty or "0" bas653 hides Column20, ComboBox11 and their labels; "1" shows them
            ' and sets Column20 to 70 pixels wide.
            If bas653 = "" Or bas653 = "0" Then

                Column20.Visible = False
                Label25.Visible = False
                Label16.Visible = False


                Label32.Visible = False
                ComboBox11.Visible = False

            ElseIf bas653 = "1" Then

                Label32.Visible = True
                ComboBox11.Visible = True

                Column20.Visible = True
                Column20.Width = 70

                Label25.Visible = True
                Label16.Visible = True

            End If
            If fnumshow = "1" Then

                Panel1.Visible = True

            Else

                Panel1.Visible = False

            End If

            ' Zero starts with ToolStripButton1's handler. A positive number goes into
            ' ToolStripTextBox1 and is loaded through the same Leave handler that the navigation
            ' buttons use. A negative number does neither.
            If now_number_bill115 = 0 Then
                Call ToolStripButton1_Click(sender, e)
            ElseIf now_number_bill115 > 0 Then
                ToolStripTextBox1.Text = now_number_bill115
                Call ToolStripTextBox1_Leave(sender, e)
            End If

            If bbar = 1 Then
                ' Index 1 is taken only when a second input language is installed; with one, the
                ' current language stays.
                If bas23 = 0 Then
                    InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)

                ElseIf bas23 = 1 And InputLanguage.InstalledInputLanguages.Count > 1 Then
                    InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
                End If
            Else

                ' Without the language option, the caret starts in TextBox2.
                TextBox2.Focus()

            End If
            ' Each setting from bas311 to bas329 shows its grid column only when it is exactly
            ' "1"; any other value hides it.
            If bas311 = "1" Then

                Column30.Visible = True
            Else
                Column30.Visible = False
            End If
            If bas312 = "1" Then

                Column50.Visible = True
            Else
                Column50.Visible = False
            End If
            If bas313 = "1" Then

                Column51.Visible = True
            Else
                Column51.Visible = False
            End If
            If bas314 = "1" Then

                Column52.Visible = True
            Else
                Column52.Visible = False
            End If

            If bas315 = "1" Then

                Column31.Visible = True
            Else
                Column31.Visible = False
            End If
            If bas316 = "1" Then

                Column33.Visible = True
            Else
                Column33.Visible = False
            End If
            If bas317 = "1" Then

                Column34.Visible = True
            Else
                Column34.Visible = False
            End If
            If bas318 = "1" Then

                Column35.Visible = True
            Else
                Column35.Visible = False
            End If

            If bas319 = "1" Then

                Column36.Visible = True
            Else
                Column36.Visible = False
            End If
            If bas320 = "1" Then

                Column37.Visible = True
            Else
                Column37.Visible = False
            End If
            If bas321 = "1" Then

                Column38.Visible = True
            Else
                Column38.Visible = False
            End If
            If bas322 = "1" Then

                Column39.Visible = True
            Else
                Column39.Visible = False
            End If
            If bas323 = "1" Then

                Column40.Visible = True
            Else
                Column40.Visible = False
            End If
            If bas324 = "1" Then

                Column41.Visible = True
            Else
                Column41.Visible = False
            End If

            If bas325 = "1" Then

                Column42.Visible = True
            Else
                Column42.Visible = False
            End If
            If bas326 = "1" Then

                Column45.Visible = True
            Else
                Column45.Visible = False
            End If
            If bas327 = "1" Then

                Column46.Visible = True
            Else
                Column46.Visible = False
            End If
            If bas328 = "1" Then

                Column47.Visible = True
            Else
                Column47.Visible = False
            End If
            If bas329 = "1" Then

                Column48.Visible = True
            Else
                Column48.Visible = False
            End If

            ' Only a load that gets this far clears the loading flag.
            Form_Load115 = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5226")
        End Try
    End Sub

    ''' <summary>
    ''' Payment kind: credit and cash both hide the card fields and show the box account
    ''' (ComboBox4), with the captions of the chosen language; as Form176 does for these two kinds,
    ''' which are the only ones a purchase invoice has.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' When bas399 is "1", the grid is refreshed and the cursor is put in Column1 of the row
        ' after index cr11. That row index must exist in the grid, or the assignment throws.
        If bas399 = "1" Then
            Lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
        End If
        ' Both languages' captions for credit and cash are accepted, so the check works whichever
        ' list was loaded.
        If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Or ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
            Label41.Visible = False
            Label42.Visible = False
            If close_lan = 1 Or close_lan = 3 Then
                Label42.Text = "دفعة"
                Label80.Text = "الصندوق"
            ElseIf close_lan = 2 Then
                Label42.Text = "Deposit"
                Label80.Text = "Box"
            End If
            ComboBox4.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Puts the distributor price shown in this menu item's text on the current line, as the other
    ''' price items of the menu do.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim str123 As String
        Dim strr1 As String
        Dim myindex As Decimal
        str123 = ToolStripMenuItem3.Text
        ' The loop walks back from the end of the item text to the last ':' and keeps what follows
        ' it. For "Price:12.5" (length 10) the ':' is found at istr = 4, and Substring(6, 4) gives
        ' "12.5".
        For istr As Integer = Val("0") To str123.Length
            If str123.Substring(str123.Length - (istr + 1), 1) = ":" Then
                strr1 = str123.Substring(str123.Length - (istr), (istr))
                Exit For
            End If
        Next
        ' A ':' as the last character gives istr = 0 and an empty strr1, which becomes a price of
        ' 0.
        If strr1 = "" Then
            myindex = Val("0")
        Else
            myindex = strr1.Trim
        End If

        ' The number found goes into Column7 of the current row, and Refdata recalculates from the
        ' grid.
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(myindex)
        Refdata()
    End Sub

    ''' <summary>
    ''' The menu's save item, as ToolStripButton2.
    ''' </summary>
    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        ToolStripButton2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The menu's print item, as ToolStripButton4, this invoice's print button.
    ''' </summary>
    Private Sub ToolStripMenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem24.Click
        ToolStripButton4_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens a new item card (Form104) when the user may; as in Form103.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        If ucbos = "0" Then
            MsgBox("أنت لا تملك صلاحية الدخول لبطاقة تعريف مادة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            Exit Sub
        End If
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim form104 As New Form104()
        ' tex10 is set to TextBox10's trimmed text before the item card opens modally, so the text
        ' is in place when Form104 starts.
        tex10 = TextBox10.Text.Trim
        form104.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the new-account card (Form102); as in Form103.
    ''' </summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        new_name10 = ""
        ' new_name10 is cleared before the default Form102 instance is shown modally.
        Form102.ShowDialog()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    End Sub

    ''' <summary>
    ''' As in Form241.
    ''' </summary>
    Private Sub Label40_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label40.Click
        Button2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Refdata()
    End Sub

    ''' <summary>
    ''' Prints price labels: the lines' items go to plist and Form58 opens; as in Form103.
    ''' </summary>
    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        Try
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Lap_datagridveiw1()
            ' plist is emptied first, so it holds only this invoice's items afterwards.
            Delet_record11("plist")
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            For n1 As Integer = 0 To cr11 Step 1
                ' Lines whose Column2 is empty are skipped; the loop runs from row 0 to cr11, as
                ' set by Lap_datagridveiw1.
                If DataGridView1.Rows(n1).Cells("Column2").Value <> "" Then
                    query3 = "select * from treetable1 where mnumber = @mnumber "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    ' The item is looked up by the line's Column1 value converted to text.
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", Convert.ToString(DataGridView1.Rows(n1).Cells("Column1").Value))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' If several items match, the last row returned is used; an unknown number
                    ' adds nothing.
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        ' Serial, name and number are followed by ten "0" values, filling the
                        ' thirteen positions Insert_record15 expects.
                        Insert_record15("plist", data_row3("serial"), data_row3("mname"), data_row3("mnumber"), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0))
                    End If
                End If
            Next
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Dim cp As New Form58
            cp.Show()
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Sub Delet_record11(ByVal table_name As String)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd = New SqlCommand
        ' This helper connects with CSQD, while most queries here use CSUD. Open runs before the
        ' Try, so a connection failure reaches the caller instead of showing A4181.
        oCmd.Connection = New SqlConnection(CSQD)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd.Connection.Open()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim query_text11 As String
        ' Without a WHERE clause every row of table_name is removed.
        query_text11 = "delete from " & table_name
        Dim cmd_query11 As New SqlCommand(query_text11, oCmd.Connection)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            cmd_query11.ExecuteNonQuery()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4181")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Sub Insert_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim query_text4 As String
        ' The insert has no column list, so the target table must take exactly thirteen values in
        ' this order.
        query_text4 = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13)"
        Dim cmd_query4 As New SqlCommand(query_text4, oCmd.Connection)
        ' A Nothing argument is stored as "" rather than NULL.
        cmd_query4.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd_query4.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd_query4.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd_query4.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd_query4.Parameters.AddWithValue("@t5", If(t5, ""))
        cmd_query4.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd_query4.Parameters.AddWithValue("@t7", If(t7, ""))
        cmd_query4.Parameters.AddWithValue("@t8", If(t8, ""))
        cmd_query4.Parameters.AddWithValue("@t9", If(t9, ""))
        cmd_query4.Parameters.AddWithValue("@t10", If(t10, ""))
        cmd_query4.Parameters.AddWithValue("@t11", If(t11, ""))
        cmd_query4.Parameters.AddWithValue("@t12", If(t12, ""))
        cmd_query4.Parameters.AddWithValue("@t13", If(t13, ""))
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            oCmd.Connection.Open()
            cmd_query4.ExecuteNonQuery()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4182")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Next invoice, never past the last one; as in Form241 (purchase returns), on this form's
    ''' table bill.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' The last bnumber in order is taken as the newest invoice; an empty bill table counts as
        ' if the last number were 1.
        strSQL1 = "select * from bill order by bnumber"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1.Item("bnumber"))
        Else
            lastID = 1
        End If
        ' The number steps by one but never past the last. With 7 in the box and 10 last, 8 is
        ' shown; with 9 or 10 in the box, 10 is shown.
        If Val(Me.ToolStripTextBox1.Text.Trim) + 1 < lastID Then
            Me.ToolStripTextBox1.Text = Val(Me.ToolStripTextBox1.Text.Trim) + 1
            btm = 2
        Else
            Me.ToolStripTextBox1.Text = lastID
            btm = 2
        End If
        ' The Leave handler loads whichever number is now in the box; btm is set to 2 on both
        ' paths before that call.
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Last invoice; as in Form241, on this form's table bill.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        strSQL1 = "select * from bill order by bnumber"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1.Item("bnumber"))
        Else
            lastID = 1
        End If
        ' Jumps straight to the newest bnumber, or to 1 when the table is empty.
        Me.ToolStripTextBox1.Text = lastID
        btm = 2
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim str123 As String
        Dim strr1 As String
        Dim myindex As Decimal
        str123 = ToolStripMenuItem1.Text
        ' Same backward scan as ToolStripMenuItem3: with "Price: 20" the ':' is found at istr = 3,
        ' and Substring(6, 3) gives " 20", which the Trim turns into 20.
        For istr As Integer = Val("0") To str123.Length
            If str123.Substring(str123.Length - (istr + 1), 1) = ":" Then
                strr1 = str123.Substring(str123.Length - (istr), (istr))
                Exit For
            End If
        Next
        If strr1 = "" Then
            myindex = Val("0")
        Else
            myindex = strr1.Trim
        End If

        ' The extracted price overwrites Column7 of the current line before Refdata recalculates.
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(myindex)

        Refdata()


    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim str123 As String
        Dim strr1 As String
        Dim myindex As Decimal
        str123 = ToolStripMenuItem2.Text
        ' Reads the price after the last ':' in this item's text, as in the scans above.
        For istr As Integer = Val("0") To str123.Length
            If str123.Substring(str123.Length - (istr + 1), 1) = ":" Then
                strr1 = str123.Substring(str123.Length - (istr), (istr))
                Exit For
            End If
        Next
        If strr1 = "" Then
            myindex = Val("0")
        Else
            myindex = strr1.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(myindex)
        Refdata()

    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim str123 As String
        Dim strr1 As String
        Dim myindex As Decimal
        str123 = ToolStripMenuItem4.Text
        ' Reads the price after the last ':' in this item's text, as in the scans above.
        For istr As Integer = Val("0") To str123.Length
            If str123.Substring(str123.Length - (istr + 1), 1) = ":" Then
                strr1 = str123.Substring(str123.Length - (istr), (istr))
                Exit For
            End If
        Next
        If strr1 = "" Then
            myindex = Val("0")
        Else
            myindex = strr1.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(myindex)
        Refdata()

    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim str123 As String
        Dim strr1 As String
        Dim myindex As Decimal
        str123 = ToolStripMenuItem5.Text
        ' Reads the price after the last ':' in this item's text, as in the scans above.
        For istr As Integer = Val("0") To str123.Length
            If str123.Substring(str123.Length - (istr + 1), 1) = ":" Then
                strr1 = str123.Substring(str123.Length - (istr), (istr))
                Exit For
            End If
        Next
        If strr1 = "" Then
            myindex = Val("0")
        Else
            myindex = strr1.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(myindex)
        Refdata()

    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem23.Click
        Dim ff1, strCon As String
        Dim dtbl As New System.Data.DataSet
        Try
            OpenFileDialog1.InitialDirectory = "c:"
            OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls"
            OpenFileDialog1.FilterIndex = 2
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ff1 = OpenFileDialog1.FileName
            End If
            ' The Jet 4.0 OLE DB provider with Excel 8.0 properties opens the chosen .xls file. If
            ' the dialog is cancelled, ff1 stays unset and the open below fails with A2247.
            strCon = "Provider=Microsoft.Jet.OleDb.4.0;data source= '" & ff1 & "';Extended Properties=Excel 8.0;"

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A1065")
        End Try
        Try

            ' The query asks the provider for columns A through I; dtbl then holds the rows it
            ' returns.
            Dim strCmd As String = "Select * from [$A:I]"

            Dim iCount, i As Integer
            Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(strCon)
            Dim Cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(strCmd, conn)
            Dim d As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(Cmd)
            d.Fill(dtbl)
            iCount = dtbl.Tables(0).Rows.Count - 1
            Me.Focus()
            ' The progress bar is shown while the rows are walked and is reset to 0 and hidden
            ' afterwards.
            ProgressBar1.Visible = True
            For i = Val("0") To iCount


            Next
            ProgressBar1.Value = Val("0")
            ProgressBar1.Visible = False
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2247")
        End Try


    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem27_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem27.Click
        ' Select and Focus put the caret in TextBox17.
        TextBox17.Select()
        TextBox17.Focus()
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter in the number box loads that invoice at once through the same Leave handler,
        ' without moving focus away.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Call ToolStripTextBox1_Leave(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Price of item t1 for account t2 at price level t3 and unit t5; as in Form241, the purchase-
    ''' side sibling.
    ''' </summary>
    Public Sub Get_price(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t5 As String)
        Try
            ' With no account, the per-customer last-sale level has nothing to search, so it is
            ' treated as the general last-sale level.
            If t2 = "" And t3 = "سعرآخر بيع للزبون" Then
                t3 = "آخر بيع"
            End If

            ' The one code t1 is matched against mnumber, trem10 and trem11, so an item can be
            ' found by any of its three codes.
            strsql12 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"
            data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", t1)

            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' Only exactly one matching item is priced. No match or more than one gives d_price =
            ' 0 and leaves cost, Pvat and vat_k as they were.
            If kk12 = 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                cost = Val(data_row12("trem35"))
                ' Dates are compared as yyyy/MM/dd text. That zero-padded order matches calendar
                ' order only if bas719, bas722 and bas725 are in the same format.
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                ' The invoice date picks one of four VAT columns: up to bas719 uses trem61, up to
                ' bas722 trem68, up to bas725 trem69.
                If datese_vat <= bas719 Then
                    Pvat = Val(data_row12("trem61"))
                ElseIf datese_vat <= bas722 Then
                    Pvat = Val(data_row12("trem68"))
                ElseIf datese_vat <= bas725 Then
                    Pvat = Val(data_row12("trem69"))
                ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                    Pvat = Val(data_row12("trem70"))
                End If
                ' vat_k comes from trem62 whatever the date.
                vat_k = Val(data_row12("trem62"))
                If t3 = "مستهلك" Then
                    ' Each fixed level reads its own column, pro6 down to pro1. Pricing "0" uses
                    ' that column as the price. Pricing "1" treats it as a percent markup on cost,
                    ' and a cost of 0 or less gives 0.
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro6")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            ' For example, a cost of 80 with pro6 = 25 gives 80 + 80 * 25 / 100 =
                            ' 100.
                            d_price = cost + (cost * data_row12("pro6")) / 100
                        Else
                            d_price = 0
                        End If

                    End If
                ElseIf t3 = "مفرق" Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro5")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12("pro5")) / 100
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "تصدير" Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro4")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12("pro4")) / 100
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "موزع" Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro3")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12("pro3")) / 100
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "1/2جملة" Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro2")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12("pro2")) / 100
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "جملة" Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro1")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12("pro1")) / 100
                        Else
                            d_price = 0
                        End If
                    End If

                ElseIf t3 = "آخر بيع" Then
                    ' The item's mcom passes through Modify_table three times, and the result is
                    ' used as the name of the movement table to query.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "مبيع نقدي"
                    k_name2 = "مبيع آجل"
                    ' Rows of the two sale kinds in k_name1 and k_name2 are sorted oldest to
                    ' newest by bdate then orderz, so the last row gives the latest sale's ppu.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "' order by bdate,orderz"
                    data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)

                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)

                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = 0
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If
                ElseIf t3 = "السعر الوسطي" Then
                    ' The average level is the item's trem35 cost, unchanged.
                    d_price = cost

                ElseIf t3 = "آخر شراء" Then
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    ' TOP 1 with descending bdate and orderz gives the newest movement of kind i5
                    ' or i6 for unit t5; with no such movement the price is 0.
                    strSQL13 = "select top 1 * from " & name2 & " where mat11 = 'i5' and unite = @t5 or mat11 = 'i6' and unite = @t5 order by bdate DESC ,orderz DESC"
                    data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@t5", t5)

                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)

                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = 0
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If


                ElseIf t3 = "سعرآخر بيع للزبون" Then
                    ' For account t2 and item t1 (held in ppu1), sales of either kind are sorted
                    ' ascending, so the last row holds the customer's latest lpay.
                    query34 = "select * from bill2 where acount = @t2 and bkind = 'مبيع آجل' and ppu1 = @t1 or acount = @t2 and bkind ='مبيع نقدي' and ppu1 = @t1 order by bdate,orderz asc"
                    sql_connection34 = New SqlClient.SqlConnection(CSUD)
                    data_adapter34 = New SqlClient.SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@t2", t2)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@t1", t1)
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1
                    If kk34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(kk34)
                        d_price = data_row34("lpay")
                    Else
                        ' No earlier sale to this customer: the item's pro6 as it stands, whatever its pricing mode.
                        d_price = data_row12("pro6")
                    End If
                End If
                ' Every price from a matched item is divided by TextBox1. A price of 150 with 1.5
                ' in the box gives 100. A level t3 that matches none of the branches keeps
                ' d_price's earlier value and divides that.
                d_price = Convert.ToDouble(d_price) / CDbl(TextBox1.Text.Trim)
                ' Formatting with countn and reading the text back rounds the price to that
                ' pattern; with "0.00", 33.333 becomes 33.33.
                d_price = CDbl(d_price.ToString(countn))

            Else
                d_price = 0
            End If
        Catch ex As Exception
            ' The message is shown, and d_price is set to 0.
            d_price = 0
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5252")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form241.
    ''' </summary>
    Public Sub Inse_d(ByVal t1 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)
        ' bunshow controls the user-name pair (mtt1, mtt2) and bpshow the print-date pair (mtt5,
        ' mtt6). Each combination of 0 and 1 sets both pairs, and only the case where both are 0
        ' also clears rte. Values other than 0 or 1 leave everything unchanged.
        If bunshow = 1 And bpshow = 1 Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
        ElseIf bunshow = 0 And bpshow = 0 Then
            mtt1 = ""
            mtt2 = ""
            mtt5 = ""
            mtt6 = ""
            rte = ""
        ElseIf bunshow = 1 And bpshow = 0 Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt5 = ""
            mtt6 = ""
        ElseIf bunshow = 0 And bpshow = 0 Then
            mtt1 = ""
            mtt2 = ""
            mtt5 = ""
            mtt6 = ""
        ElseIf bunshow = 0 And bpshow = 1 Then
            mtt1 = ""
            mtt2 = ""
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
        ElseIf bunshow = 1 And bpshow = 0 Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt5 = ""
            mtt6 = ""
        ElseIf bunshow = 1 And bpshow = 1 Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
        ElseIf bunshow = 0 And bpshow = 1 Then
            mtt1 = ""
            mtt2 = ""
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
        End If
        ' The balance-after-invoice caption and the value t5 are filled only when bbashow is 1 and
        ' are blanked otherwise.
        If bbashow = 1 Then
            mtt8 = "الرصيد بعد الفاتورة"
            mtt9 = t5
        Else
            mtt8 = ""
            mtt9 = ""
        End If


    End Sub

    ''' <summary>
    ''' As in Form241.
    ''' </summary>
    Public Sub R_print_photo(ByVal r_photo As String)

        Try
            ' hamzaphp is emptied first, so after a successful run it holds exactly the one image
            ' inserted below.
            Delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @r_photo "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@r_photo", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kk As Integer = data_set4.Tables(0).Rows.Count - 1
            Dim old_img As Image = Me.PictureBox1.Image
            ' Exactly one hamzaph row for r_photo supplies the stored bytes. No row or several
            ' rows fall back to wph.jpg in the pp1 folder.
            If kk = 0 Then
                Dim bytQRCodeHave() As Byte

                bytQRCodeHave = data_set4.Tables(0).Rows(kk).Item("photo")
                Dim ms1 As New System.IO.MemoryStream(bytQRCodeHave)
                Me.PictureBox1.Image = Image.FromStream(ms1)
            Else
                Me.PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The old image is disposed only after PictureBox1 holds the new one, so the box never
            ' shows a disposed image.
            If old_img IsNot Nothing Then old_img.Dispose()

            Dim ms As New System.IO.MemoryStream()
            ' The shown image is re-encoded in its own RawFormat, so a stored photo or the
            ' fallback JPEG is written to hamzaphp in that format.
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)


            Dim barrImg As Byte() = ms.ToArray()

            ms.Close()
            Dim myConnz As New SqlClient.SqlConnection(CSUD)
            Dim myCommz As New SqlClient.SqlCommand
            Dim strSqlz As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim myCmdz As New SqlClient.SqlCommand(strSqlz, myConnz)
            ' The bytes go in as an Image-typed parameter; Finally closes the connection even when
            ' the insert fails, and the outer Catch then shows R1168.
            myCmdz.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = barrImg
            Try
                myConnz.Open()
                myCmdz.ExecuteNonQuery()
            Finally
                myConnz.Close()
            End Try

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - R1168")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form241.
    ''' </summary>
    Public Sub Delet_hamzaphp(ByVal table_name As String)
        ' Open runs before the Try, so a connection failure goes to R_print_photo's handler rather
        ' than showing A5287.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim query33 As String
        oCmd.Connection.Open()
        ' With no WHERE clause every row of table_name is deleted.
        query33 = "delete from " & table_name & ""
        Dim CommandDelete33 As New SqlClient.SqlCommand(query33, oCmd.Connection)
        Try
            CommandDelete33.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A5287")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The line menu's insert-before, insert-after and delete-line items, as in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        uu = DataGridView1.CurrentRow.Index
        ' Inserting at the current index pushes the current line down, so the blank line appears
        ' above it; the grid is then recoloured and its row numbers rebuilt.
        DataGridView1.Rows.Insert(uu)
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        uu = DataGridView1.CurrentRow.Index
        ' Inserting at index + 1 puts the blank line directly below the current one.
        DataGridView1.Rows.Insert(uu + 1)
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        uu = DataGridView1.CurrentRow.Index
        ' After removal the lines below move up one, so the colouring and numbering are both
        ' rebuilt.
        DataGridView1.Rows.RemoveAt(uu)
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

End Class
