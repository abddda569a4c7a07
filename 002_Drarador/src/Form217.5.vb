' Sets up and drives an output-invoice form: the handler for Process5's Exited event does the
' form's setup work. It restores a saved search mode, logs the opening and checks that stores and
' a credit account exist, closing early if either is missing. It then fills the combo boxes and
' shows, hides and sizes grid columns from the bas settings according to close_lan. Finally it
' opens a new or an existing bill and builds a drop-down menu from drarador014. A grid key handler
' and two lookup functions read bshow3 and a per-material table through shared adapter and dataset
' fields.
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Form217
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form_Load217 is set to 1 while setup runs and is cleared only at the end of the outer Try,
    ''' so an exception anywhere leaves it at 1.
    ''' </summary>
    Private Sub Process5_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process5.Exited
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            Me.Text = "فاتورة اخراج " & comp_name
            Form_Load217 = 1
            serch_name1 = GetSetting("Drarador", "ranom", "flat55", "")
            ' Any stored value other than "1", "2" or "3", including the empty default on first
            ' run, is replaced by 1 in the registry and in both variables. For example, a stored
            ' "" leads to RadioButton6 being checked.
            If serch_name1 <> "1" And serch_name1 <> "2" And serch_name1 <> "3" Then SaveSetting("Drarador", "ranom", "flat55", 1) : serch1 = "1" : serch_name1 = "1"

            If serch_name1 = "1" Then
                RadioButton6.Checked = True
            ElseIf serch_name1 = "2" Then
                RadioButton7.Checked = True

            ElseIf serch_name1 = "3" Then
                RadioButton8.Checked = True
            End If
            'تسجيل حركات البرنامج
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, _
                                    "دخول", "Open", "فاتورة اخراج", "Output invoice", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, _
                                    "", "", "", "", "", "", "", "", "", "")
            ' An empty number is read as bill 0 and means a new bill. number is then emptied, so a
            ' later open sees it as empty unless it is set again.
            If number = "" Then number = 0
            now_number_bill = CInt(number)
            number = ""
            first = 1

            ' Only the row count of this query is used here. Rows.Count - 1 is -1 when no store
            ' exists, and that is the case that stops the setup.
            strSQL2 = "select * from stores1 order by sdef asc"
            Me.data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
            Me.data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                ' Form62 is created before this form closes and shown after, and stor = 1 is set
                ' before it appears.
                Dim xm As New Form62
                Me.Close()
                stor = 1
                xm.Show()
                Exit Sub
            End If

            lode_comb2()
            ComboBox10.Items.Clear()

            ' Without the credit account held in bas656, the form closes before any grid or column
            ' setup runs.
            If bas656 = "" Then
                MsgBox("الرجاء التأكد من إنشاء وربط حسابات دائن اخراج مواد للفاتورة في لوحة التحكم - من خيارات الفواتير", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                Me.Close()
                Exit Sub
            End If

            ' Accounts with aend '3' and cchek '0' fill ComboBox10 in fraction order. When the
            ' query returns no rows, kk2 is -1 and the loop body never runs.
            strSQL2 = "select * from treetable where aend = '3' AND cchek = '0' order by fraction "
            Me.data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
            Me.data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For r1 = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(r1)
                ComboBox10.Items.Add(data_row2("acom"))
            Next
            ' The text is set whether or not bas656 matches one of the added items.
            ComboBox10.Text = bas656
            ToolStripCombo2()
            cler_datagrid()


            ' Only close_lan values "1", "2" and "3" are handled, and any other value leaves both
            ' tool-strip combos as they were.
            If close_lan = "1" Or close_lan = "3" Then
                ToolStripComboBox2.Visible = True
                ToolStripComboBox4.Visible = False
            ElseIf close_lan = "2" Then
                ToolStripComboBox2.Visible = False
                ToolStripComboBox4.Visible = True
            End If


            redo = 0

            ComboBox19.Items.Clear()

            strSQL20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            Me.data_adapter20 = New System.Data.SqlClient.SqlDataAdapter(strSQL20, CSUD)
            Me.data_set20 = New System.Data.DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1

            ' The leading blank item is added only on the first row, so it exists only when at
            ' least one mklfa row was found. A zero-row result leaves ComboBox19 empty.
            For rw20 = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(rw20)
                If rw20 = 0 Then ComboBox19.Items.Add("")
                ComboBox19.Items.Add(data_row20("mklfa2"))
            Next

            If bas594 = "0" Then
                Column1.Visible = False
            ElseIf bas594 = "1" Then
                Column1.Visible = True
                Column1.Width = bas596
            End If
            ' Column2 and Column15 are a pair, as are Column4 and Column19, and at most one of
            ' each pair is shown. Case "1" uses Column2/Column4 with bas597/bas612, and case "2"
            ' uses Column15/Column19 with bas594/bas612. Case "3" changes none of these four
            ' columns.
            If close_lan = "1" Then

                If bas597 = "0" Then
                    Column2.Visible = False
                    Column15.Visible = False
                ElseIf bas597 = "1" Then
                    Column2.Visible = True
                    Column2.Width = bas598
                    Column15.Visible = False
                End If
                ComboBox2.Visible = True
                If bas612 = "0" Then
                    Column4.Visible = False
                    Column19.Visible = False
                ElseIf bas612 = "1" Then
                    Column4.Visible = True
                    Column4.Width = bas613
                    Column19.Visible = False
                End If
            ElseIf close_lan = "2" Then

                If bas594 = "0" Then
                    Column2.Visible = False
                    Column15.Visible = False
                ElseIf bas594 = "1" Then
                    Column15.Visible = True
                    Column15.Width = bas595
                    Column2.Visible = False
                End If
                If bas612 = "0" Then
                    Column4.Visible = False
                    Column19.Visible = False
                ElseIf bas612 = "1" Then
                    Column4.Visible = False
                    Column19.Width = bas613
                    Column19.Visible = True
                End If

            End If

            ' The same bas617 width goes to Column11 for close_lan "1" or "3", or to Column18 for
            ' "2".
            If bas616 = "0" Then
                Column11.Visible = False
                Column18.Visible = False
            ElseIf bas616 = "1" Then
                If close_lan = "1" Or close_lan = "3" Then
                    Column11.Visible = True
                    Column11.Width = bas617
                    Column18.Visible = False
                ElseIf close_lan = "2" Then
                    Column18.Visible = True
                    Column18.Width = bas617
                    Column11.Visible = False
                End If
            End If

            ' Columns 12, 13 and 21 take both a width and a header caption from settings. A flag
            ' other than "0" or "1" leaves the column unchanged.
            If bas601 = "0" Then
                Column12.Visible = False
            ElseIf bas601 = "1" Then
                Column12.Visible = True
                Column12.Width = bas602
                Column12.HeaderText = bas603
            End If

            If bas604 = "0" Then
                Column13.Visible = False
            ElseIf bas604 = "1" Then
                Column13.Visible = True
                Column13.Width = bas606
                Column13.HeaderText = bas605
            End If

            If bas607 = "0" Then
                Column21.Visible = False
            ElseIf bas607 = "1" Then
                Column21.Visible = True
                Column21.Width = bas609
                Column21.HeaderText = bas608
            End If

            If bas610 = "0" Then
                Column22.Visible = False
                Column23.Visible = False
            ElseIf bas610 = "1" Then
                ' Column22 and Column23 are switched together and share the single width bas611.
                Column22.Visible = True
                Column22.Width = bas611
                Column23.Visible = True
                Column23.Width = bas611
            End If

            If bas614 = "0" Then
                Column17.Visible = False
            ElseIf bas614 = "1" Then
                Column17.Visible = True
                Column17.Width = bas615
            End If

            If bas620 = "0" Then
                Column26.Visible = False
            ElseIf bas620 = "1" Then
                Column26.Visible = True
                Column26.Width = bas621
            End If
            ' One flag shows or hides Column7, Column8, Label7 and Label3 together, but only
            ' Column7 is given a width.
            If bas599 = "0" Then
                Column7.Visible = False
                Column8.Visible = False
                Label7.Visible = False
                Label3.Visible = False
            ElseIf bas599 = "1" Then
                Column7.Visible = True
                Column7.Width = bas600
                Column8.Visible = True
                Label7.Visible = True
                Label3.Visible = True
            End If

            If bas627 = "0" Then
                ' Item(1) is taken only when a second input language is installed; with one, the
                ' current language stays.
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages.Item(0)
            ElseIf bas627 = "1" And InputLanguage.InstalledInputLanguages.Count > 1 Then
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages.Item(1)
            End If

            ' Bill 0 starts a new bill through the first toolbar button. A positive number is
            ' placed in the bill box and loaded by calling its Leave handler directly. A negative
            ' number does neither.
            If now_number_bill = 0 Then
                ToolStripButton1_Click(sender, e)
            ElseIf now_number_bill > 0 Then
                ToolStripTextBox1.Text = now_number_bill
                ToolStripTextBox1_Leave(sender, e)
            End If

            ' This inner Try keeps a failure in the drarador014 lookup from skipping the column
            ' setup that follows.
            Try

                ' Each snnb parameter is replaced by "" when it is Nothing, so the command always
                ' carries a value for both parameters.
                strsql16 = "select * from drarador014 where taa02= @snnb2 and taa05= @snnb3 order by taa03"
                data_adapter16 = New System.Data.SqlClient.SqlDataAdapter(strsql16, CSUD)
                data_adapter16.SelectCommand.Parameters.AddWithValue("@snnb2", If(snnb2, ""))
                data_adapter16.SelectCommand.Parameters.AddWithValue("@snnb3", If(snnb3, ""))
                data_set16 = New System.Data.DataSet
                data_adapter16.Fill(data_set16)
                kk16 = data_set16.Tables(0).Rows.Count - 1
                ' taa04 is added only when it differs from the previous row's value, and rows come
                ' in taa03 order. Only adjacent repeats collapse: A, A, B, A gives the menu items
                ' A, B, A.
                For r1 = 0 To kk16
                    data_row16 = data_set16.Tables(0).Rows(r1)
                    If r1 = 0 Then
                        r1_n1 = data_row16("taa04")
                        ToolStripSplitButton3.DropDownItems.Add(r1_n1)
                        r1_n2 = r1_n1
                    Else
                        r1_n1 = data_row16("taa04")
                        If r1_n1 <> r1_n2 Then
                            ToolStripSplitButton3.DropDownItems.Add(r1_n1)
                            r1_n2 = r1_n1
                        End If

                    End If

                Next

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3044")
            End Try
            hoo1 = 1

            ' The setting is read again after the earlier normalisation, so it is normally "1",
            ' "2" or "3" here and is copied to serch1.
            serch_name1 = GetSetting("Drarador", "ranom", "flat55", "")
            If serch_name1 <> "" Then serch1 = serch_name1


            ' These flags are compared with the number 1, not the strings "0"/"1" used above, so
            ' any value other than 1 hides the column.
            If bas636 = 1 Then
                Column30.Visible = True
            Else
                Column30.Visible = False
            End If
            If bas637 = 1 Then
                Column50.Visible = True
            Else
                Column50.Visible = False
            End If
            If bas638 = 1 Then
                Column51.Visible = True
            Else
                Column51.Visible = False
            End If
            If bas639 = 1 Then
                Column52.Visible = True
            Else
                Column52.Visible = False
            End If
            If bas640 = 1 Then
                Column31.Visible = True
            Else
                Column31.Visible = False
            End If
            If bas641 = 1 Then
                Column33.Visible = True
            Else
                Column33.Visible = False
            End If
            If bas642 = 1 Then
                Column34.Visible = True
            Else
                Column34.Visible = False
            End If
            If bas643 = 1 Then
                Column35.Visible = True
            Else
                Column35.Visible = False
            End If
            If bas644 = 1 Then

                Column36.Visible = True
            Else
                Column36.Visible = False
            End If
            If bas645 = 1 Then

                Column37.Visible = True
            Else
                Column37.Visible = False
            End If

            Form_Load217 = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4728")
        End Try
    End Sub

    ''' <summary>
    ''' Enter marks the first cell of the row above the current one and runs Button1's click
    ''' handler. Escape runs Button2's click handler. Any other key moves focus to TextBox10.
    ''' </summary>
    Private Sub DataGridView2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView2.KeyPress
        Try

            ' ChrW(13) is Enter and ChrW(27) is Escape.
            If e.KeyChar = ChrW(13) Then

                Dim r As Integer
                Try
                    ' The row marked is the one above the current row. With a single row Enter
                    ' does not move, so an index of -1 takes row 0. With no current row, r falls
                    ' back to 0.
                    r = CDbl(DataGridView2.CurrentRow.Index.ToString) - 1
                    If r < 0 Then r = 0

                Catch ex As Exception
                    r = 0
                End Try
                ' The r = 0 fallback means that with no current row, the first row gets the mark.
                DataGridView2.Rows(r).Cells(0).Value = True

                Button1_Click(sender, e)

            ElseIf e.KeyChar = ChrW(27) Then
                Button2_Click(sender, e)
            Else
                Me.TextBox10.Select()
                Me.TextBox10.Focus()
                ' The caret goes to the end with nothing selected, so text typed next is added
                ' after the existing search text.
                Me.TextBox10.SelectionStart = TextBox10.Text.Length
                Me.TextBox10.SelectionLength = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio")
        End Try
    End Sub

    ''' <summary>
    ''' Returns bshow5 from the last row that matches both bshow1 and bshow4. With no ORDER BY,
    ''' "last" follows whatever order the server returns. With no match, or after an error message,
    ''' the function returns Nothing.
    ''' </summary>
    Function Location_i(ByVal t1 As String, ByVal t2 As String)

        Try

            strSQL38 = "select * from bshow3 where bshow1 = @t1 and bshow4 = @t2"
            Me.data_adapter38 = New System.Data.SqlClient.SqlDataAdapter(strSQL38, CSUD)
            Me.data_adapter38.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            Me.data_adapter38.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            Me.data_set38 = New System.Data.DataSet
            data_adapter38.Fill(data_set38)
            kk38 = data_set38.Tables(0).Rows.Count - 1
            If kk38 >= 0 Then
                ' kk38 is the last index, so when duplicates exist the final returned row wins.
                data_row38 = data_set38.Tables(0).Rows(kk38)
                Return data_row38("bshow5")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4986")
        End Try
    End Function
    ''' <summary>
    ''' Returns the mmed value of the latest row dated on or before date1, taken from the table
    ''' whose name Get_t returns for the material. With no such row it returns 0, and after an error
    ''' message it returns Nothing.
    ''' </summary>
    Function get_mmed(ByVal matname As String, ByVal date1 As String, ByVal invo_kind As String)
        Try
            Dim tableinvo As String

            tableinvo = Get_t(matname, 1)

            ' The table name is concatenated into the SQL, while the date travels as a parameter.
            ' Rows on the same bdate are ranked by orderz and then by bkind, both descending, so
            ' TOP 1 takes the highest of those.
            strSQL101 = "select top 1 * from " & tableinvo & " where bdate <= @date1 order by bdate DESC , orderz DESC , bkind DESC"
            Me.data_adapter101 = New System.Data.SqlClient.SqlDataAdapter(strSQL101, CSUD)
            Me.data_adapter101.SelectCommand.Parameters.AddWithValue("@date1", If(date1, ""))
            Me.data_set101 = New System.Data.DataSet
            data_adapter101.Fill(data_set101)

            kk101 = data_set101.Tables(0).Rows.Count - 1

            If kk101 >= 0 Then
                ' TOP 1 leaves at most one row, so kk101 is 0 whenever a row exists.
                data_row101 = data_set101.Tables(0).Rows(kk101)
                mmed4 = data_row101("mmed")
                ' Formatting with countn and parsing back rounds the value to the precision that
                ' format gives. With a format such as "0.00", 3.14159 would become 3.14.
                mmed4 = CDbl(mmed4.ToString(countn))

            Else
                mmed4 = 0
            End If

            total4 = 0
            ' This repeat also runs on the no-row path. total4 is reset to 0 and formatted the
            ' same way, but only mmed4 is returned.
            mmed4 = CDbl(mmed4.ToString(countn))
            total4 = CDbl(total4.ToString(countn))

            Return mmed4
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4987")
        End Try
    End Function

End Class
