' Drives a support-call form: the caller and company text boxes search the drarador33 table as the
' user types, the load handler fills the support-owner list, and the save button validates input
' and either inserts or updates a call. Both search handlers share the
' strSQL3/data_adapter3/data_set3/kk3/data_row3 variables, overwriting them on every keystroke,
' and fill ListView1 or ListView2 with the same four columns. The string flag dooo1 lets other
' code suppress exactly one TextChanged search. The save path reads boi to choose insert ("n") or
' update ("o"), and reads bba and case_open for the call being edited.
Imports System.Data.SqlClient

Partial Public Class Form151
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel

    ''' <summary>
    ''' Used only by the load handler to read the employee list; kk2 holds the last row index, so it
    ''' is -1 when no rows come back.
    ''' </summary>
    Private data_adapter2 As SqlDataAdapter
    Private data_set2 As DataSet
    Private data_row2 As DataRow
    Dim strSQL2 As String
    Dim kk2 As Integer
    ''' <summary>
    ''' Formatted date and time stamps built by the save button just before saave or updatee runs.
    ''' </summary>
    Dim dtt1, dtt2, dtt4, dtt5, dtt6 As String
    Dim item As ListViewItem


    ''' <summary>
    ''' Runs a new query on every change of the company text, first testing for one exact match and
    ''' then running a substring search.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Try
            ' A "1" here swallows this one event and re-arms the flag, so code can set the text
            ' without opening the suggestion list.
            If dooo1 = "1" Then
                dooo1 = "0"
                Exit Sub

            End If

            Dim companyText As String = TextBox2.Text.Trim
            Dim callerText As String = TextBox1.Text.Trim
            ListView2.Items.Clear()

            ' An empty company hides both lists, not only the company list.
            If companyText = "" Then
                ListView1.Visible = False
                ListView2.Visible = False


                Exit Sub
            End If


            ' kk3 is the row count minus one, so kk3 = 0 means exactly one row matches both the
            ' company and the caller.
            strSQL3 = "select * from drarador33 where taa07 = @taa07 and taa06 = @taa06 "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa07", companyText)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa06", callerText)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1


            ' A single exact pair counts as already chosen, so no list is shown; zero or several
            ' exact rows fall through to the broader search.
            If kk3 = 0 Then

                ListView2.Visible = False
                Exit Sub


            End If


            ' Substring match on the company, newest taa27 first; the parameter keeps the typed
            ' text out of the SQL string.
            strSQL3 = "select * from drarador33 where taa07 like '%' + @taa07 + '%' order by taa27 DESC"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa07", companyText)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1


            ' No rows (kk3 = -1) puts the caret back at the end of the text so typing can go on,
            ' and hides the list.
            If kk3 < 0 Then

                TextBox2.Focus()
                TextBox2.SelectionStart = TextBox2.Text.Length
                TextBox2.SelectionLength = 0
                ListView2.Visible = False
            ElseIf kk3 >= 0 Then

                ' Each row gives one item: taa06 in the first column, then taa07, taa01 and taa27
                ' as sub-items.
                For ii As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(ii)

                    item = ListView2.Items.Add(data_row3("taa06"))
                    item.SubItems.Add(data_row3("taa07"))
                    item.SubItems.Add(data_row3("taa01"))
                    item.SubItems.Add(data_row3("taa27"))

                Next


                ListView2.Visible = True
                ListView2.BringToFront()


            End If


            ' Stripes rows by toggling refff: index 0 is LemonChiffon, 1 is White, 2 is
            ' LemonChiffon, and so on.
            Dim refff As Integer = 1
            Try
                For z As Integer = 0 To ListView2.Items.Count - 1
                    If refff = 1 Then
                        ListView2.Items(z).BackColor = Color.LemonChiffon
                        refff = 2


                    ElseIf refff = 2 Then
                        ListView2.Items(z).BackColor = Color.White
                        refff = 1

                    End If
                Next
                refff = 1
            Catch ex As Exception

            End Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4219")
        End Try

    End Sub
    ''' <summary>
    ''' Mirrors the company search but works on the caller name (taa06) and ListView1.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        Try
            If dooo1 = "1" Then
                dooo1 = "0"
                Exit Sub


            End If


            Dim callerText As String = TextBox1.Text.Trim

            ListView1.Items.Clear()

            If callerText = "" Then
                ListView1.Visible = False
                Exit Sub


            End If

            strSQL3 = "select * from drarador33 where taa06 = @taa06 "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa06", callerText)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1


            ' The exact-one-match shortcut applies only when a mobile number has been entered;
            ' with TextBox7 empty the substring list is always shown.
            If TextBox7.Text.Trim <> "" Then
                If kk3 = 0 Then
                    ListView1.Visible = False
                    Exit Sub
                End If

            End If

            strSQL3 = "select * from drarador33 where taa06 like '%' + @taa06 + '%' order by taa27 DESC"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa06", callerText)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1


            If kk3 < 0 Then

                TextBox1.Focus()
                TextBox1.SelectionStart = TextBox1.Text.Length
                TextBox1.SelectionLength = 0
                ListView1.Visible = False
            ElseIf kk3 >= 0 Then

                For ii As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(ii)

                    item = ListView1.Items.Add(data_row3("taa06"))
                    item.SubItems.Add(data_row3("taa07"))
                    item.SubItems.Add(data_row3("taa01"))
                    item.SubItems.Add(data_row3("taa27"))


                Next


                ListView1.Visible = True
                ListView1.BringToFront()


            End If


            Dim refff As Integer = 1
            Try
                For z As Integer = 0 To ListView1.Items.Count - 1
                    If refff = 1 Then
                        ListView1.Items(z).BackColor = Color.LemonChiffon
                        refff = 2


                    ElseIf refff = 2 Then
                        ListView1.Items(z).BackColor = Color.White
                        refff = 1

                    End If
                Next
                refff = 1
            Catch ex As Exception

            End Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4244")
        End Try

    End Sub

    ''' <summary>
    ''' Escape (character 27) hides the list and clears the box, and clearing fires TextChanged
    ''' again with empty text.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(27) Then


            If ListView1.Visible = True Then

                ListView1.Visible = False


            End If


            TextBox1.Text = ""

        End If

    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(27) Then


            If ListView2.Visible = True Then

                ListView2.Visible = False


            End If


            TextBox2.Text = ""

        End If
    End Sub


    ''' <summary>
    ''' Ordering matters here: the owner list is filled before ToolStripButton1_Click runs, and
    ''' before lod_card loads a card if one was requested.
    ''' </summary>
    Private Sub Form151_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            Me.ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ToolStripLabel1.Text = comp_name

            Chk_sms_acc()

            ' Builds a unique, name-sorted list of employees with agent '2' and taa60 '0'. Because
            ' the query sorts by nan, duplicate names are adjacent, so comparing with the previous
            ' name is enough to skip them: rows A, A, B give "", A, B.
            ComboBox2.Items.Clear()
            strSQL2 = "select * from employee where agent = '2' and taa60 = '0' order by nan"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim sel_nam2, ch_nam2 As String
            For x As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(x)

                ' The blank entry is added only with the first row, so an empty result leaves the
                ' combo with no items at all.
                If x = 0 Then
                    sel_nam2 = CStr(data_row2("nan"))
                    ComboBox2.Items.Add("")
                    ComboBox2.Items.Add(sel_nam2)
                    ch_nam2 = sel_nam2

                Else

                    sel_nam2 = CStr(data_row2("nan"))
                    If sel_nam2 <> ch_nam2 Then
                        ComboBox2.Items.Add(sel_nam2)
                        ch_nam2 = sel_nam2
                    End If

                End If


            Next

            ToolStripButton1_Click(sender, e)


            ' ff151_number is read once and then reset to 0, so a later load of the form does not
            ' reopen the same card.
            If ff151_number > 0 Then
                lod_card(ff151_number)
                ff151_number = 0

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4206")
        End Try

    End Sub


    ''' <summary>
    ''' Checks run in this order: caller name, support owner, mobile present, mobile length,
    ''' company, then a confirmation. The first failure shows a message and stops.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try

            If TextBox1.Text.Trim = "" Then
           MsgBox("يجب ادخال اسم المتصل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub

            End If

            If ComboBox2.Text = "" Then
           MsgBox("يجب تحديد مسؤول فني للدعم الفني", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub

            End If

            If TextBox7.Text.Trim = "" Then
           MsgBox("يجب ادخال رقم جوال المتصل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub

            End If

            ' Length is measured on the untrimmed text, and the string "10" is converted to a
            ' number for the comparison, so exactly ten characters pass.
            If TextBox7.Text.Length <> "10" Then
           MsgBox("الرجاء التحقق من رقم جوال المتصل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub

            End If

            If TextBox2.Text.Trim = "" Then
           MsgBox("يجب ادخال اسم الشركة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub

            End If

            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub

            End If


            ' dtt2 and dtt6 hold the same picked time in two forms: 14:05 gives dtt2 "02:05 PM"
            ' and dtt6 "14:05".
            dtt1 = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
            dtt2 = Me.DateTimePicker2.Value.ToString("hh:mm tt")
            dtt6 = Me.DateTimePicker2.Value.ToString("HH:mm")

            ' A temporary picker is set to the current moment so dtt4 and dtt5 stamp when the save
            ' happened, separate from the call date and time the user picked.
            Dim dddd As New DateTimePicker
            With dddd
                .Value = Date.Now
                dtt4 = .Value.ToString("hh:mm tt")
                dtt5 = .Value.ToString("yyyy/MM/dd")
            End With

            ' boi "n" saves a new call and boi "o" edits one; any other value ends the handler
            ' silently after the confirmation.
            If boi = "n" Then

                If uc186 <> "1" Then
           MsgBox("عذرا انت لا تملك صلاحية فتح اتصال دعم فني جديد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub


                End If


                ' saave runs before the ComboBox3 branch, so smms2, smms3 or smms is called only
                ' after the record has been written.
                saave()

                If ComboBox3.Text = "طلب تدريب" Then
                    smms2()

                ElseIf ComboBox3.Text = "طلب تركيب" Then
                    smms3()

                Else
                    smms()

                End If


                ' Only the insert path re-runs ToolStripButton1_Click afterwards; the update path
                ' leaves the form as it is.
                ToolStripButton1_Click(sender, e)


            ElseIf boi = "o" Then

                If uc187 <> "1" Then
           MsgBox("عذرا انت لا تملك صلاحية تعديل اتصال دعم فني", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub


                End If


                ' A missing or zero bba ends the update silently, with no message.
                If Not bba > 0 Then
                    Exit Sub


                End If


                ' A case_open value of "2" marks a closed call, and a closed call cannot be
                ' edited.
                If case_open = "2" Then
           MsgBox("لايمكن تعديل اتصال مغلق", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub


                End If


                updatee(bba)

                If ComboBox3.Text = "طلب تدريب" Then
                    smms2()

                ElseIf ComboBox3.Text = "طلب تركيب" Then
                    smms3()

                Else
                    smms()

                End If


            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4207")
        End Try

    End Sub


End Class
