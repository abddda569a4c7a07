' Part of Form167, where the Process5.Exited handler sets up the whole screen in one pass. It
' restores a saved radio-button choice from the registry and checks that at least one store
' exists. It then loads combo boxes, and shows, hides and sizes grid columns from shared settings
' values. Finally it opens either a new bill or the bill number handed over in number, and fills a
' split-button menu from drarador014. Get_bayan1 finds the earliest bill row for an amo1 value and
' leaves its sum2 and amo3 in the shared fields bbb103 and qqq103 for callers to read, and
' CheckBox2 ticks or clears the first cell of DataGridView2 rows up to dr12, all working through
' fields shared across the program rather than return values.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Partial Public Class Form167
    Inherits Form

    ''' <summary>
    ''' Runs the setup in a fixed order: flags, radio choice, bill number, store check, loaders,
    ''' column layout, input language, price type, bill opening, the drarador014 menu, then the
    ''' remaining columns. Any exception outside the inner Try shows A4158 and skips every step
    ''' after it.
    ''' </summary>
    Private Sub Process5_Exited(sender As Object, e As EventArgs) Handles Process5.Exited
        Try


            ' Form_Load167 stays 1 while setup runs and is set back to 0 only on the last line of
            ' the Try, so it is still 1 after the early exit for missing stores or after an
            ' exception.
            Form_Load167 = 1

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            Me.Text = "فاتورة عرض سعر " & comp_name
            ' The registry value flat55 picks one of three radio buttons; anything other than "1",
            ' "2" or "3", including the empty default on first run, is replaced by "1" and written
            ' back so the next start reads a valid value.
            serch_name1 = GetSetting("Drarador", "ranom", "flat55", "")
            If serch_name1 = "1" Or serch_name1 = "2" Or serch_name1 = "3" Then
            Else
                SaveSetting("Drarador", "ranom", "flat55", 1)
                serch1 = "1"
                serch_name1 = "1"
            End If
            If serch_name1 = "1" Then
                RadioButton9.Checked = True
            ElseIf serch_name1 = "2" Then
                RadioButton7.Checked = True
            ElseIf serch_name1 = "3" Then
                RadioButton8.Checked = True
            End If

            ' The bill number handed in through number is consumed: an empty string becomes 0, the
            ' value is copied to now_number_bill, and number is cleared so a later open does not
            ' reuse it; now_number_bill decides further down whether a new bill is started or an
            ' existing one loaded.
            If number = "" Then
                number = 0
            End If
            now_number_bill = number
            number = ""
            first = 1

            tgbn = -1

            ' Stores are read here only to count them; with no rows the user is told, this form is
            ' closed, stor is set to 1, Form62 is shown instead and setup ends before any loader
            ' or column work.
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", vbInformation + vbMsgBoxRight, "تنبيه")
                Dim ser As Form62
                ser = New Form62()
                Me.Close()
                stor = 1
                ser.Show()
                Exit Sub
            End If

            ' These loaders run only after the store check passes, and before the column layout
            ' and before the bill is opened below.
            lode_comb2()
            cler_datagrid()

            lode_comb5()
            lode_comb3()
            lode_comb20()
            ' bas338 values 0, 1 and 2 select RadioButton4, RadioButton3 and RadioButton1; any
            ' other value leaves all three as they are.
            If bas338 = 1 Then
                RadioButton3.Checked = True
            ElseIf bas338 = 0 Then
                RadioButton4.Checked = True
            ElseIf bas338 = 2 Then
                RadioButton1.Checked = True
            End If

            redo = 0
            If bas257 = "0" Then
                Column1.Visible = False
            ElseIf bas257 = "1" Then
                Column1.Visible = True
                Column1.Width = bas267

            End If

            ' close_lan chooses between two sets: "1" or "3" uses Column2, Column11 and ComboBox2,
            ' "2" uses Column15, Column18 and ComboBox13, and the partner of each shown column is
            ' hidden. Column4, Column5 and Column6 are handled the same way in both branches. For
            ' any other close_lan none of these change.
            If close_lan = "1" Or close_lan = "3" Then
                If bas259 = "0" Then
                    Column2.Visible = False
                    Column15.Visible = False
                ElseIf bas259 = "1" Then
                    Column2.Visible = True
                    Column2.Width = bas268
                    Column15.Visible = False
                End If
                ComboBox2.Visible = True
                ComboBox13.Visible = False

                If bas287 = "0" Then
                    Column11.Visible = False
                    Column18.Visible = False
                ElseIf bas287 = "1" Then
                    Column11.Visible = True
                    Column11.Width = bas278
                    Column18.Visible = False
                End If
                If bas284 = 0 Then
                    Column4.Visible = False
                    Column19.Visible = False
                ElseIf bas284 = 1 Then
                    Column4.Visible = True
                    Column4.Width = bas275
                    Column19.Visible = False
                End If

                ' Column5 and Column6 share the width bas279, passed through Val so a text setting
                ' becomes a number; for example "80" gives 80 and non-numeric text gives 0.
                If bas288 = 0 Then
                    Column6.Visible = False
                    Column5.Visible = False
                    Column20.Visible = False
                ElseIf bas288 = 1 Then
                    Column5.Visible = True
                    Column5.Width = Val(bas279)
                    Column6.Visible = True
                    Column6.Width = Val(bas279)
                    Column20.Visible = False

                End If

            ElseIf close_lan = "2" Then
                If bas259 = 0 Then
                    Column2.Visible = False
                    Column15.Visible = False
                ElseIf bas259 = 1 Then

                    Column15.Visible = True
                    Column15.Width = bas268
                    Column2.Visible = False

                End If
                ComboBox2.Visible = False
                ComboBox13.Visible = True
                If bas287 = 0 Then
                    Column11.Visible = False
                    Column18.Visible = False
                ElseIf bas287 = 1 Then
                    Column11.Visible = False
                    Column18.Width = bas278
                    Column18.Visible = True
                End If
                If bas284 = 0 Then
                    Column4.Visible = False
                    Column19.Visible = False
                ElseIf bas284 = 1 Then
                    Column4.Visible = True
                    Column4.Width = bas275
                    Column19.Visible = False
                End If
                If bas288 = 0 Then
                    Column6.Visible = False
                    Column5.Visible = False
                    Column20.Visible = False
                ElseIf bas288 = 1 Then
                    Column5.Visible = True
                    Column5.Width = Val(bas279)
                    Column6.Visible = True
                    Column6.Width = Val(bas279)
                    Column20.Visible = False

                End If

            End If

            If bas260 = 0 Then
                Column25.Visible = False
            ElseIf bas260 = 1 Then
                Column25.Visible = True
                Column25.Width = bas269
            End If
            ' Each optional column below is hidden when its setting is empty or 0 and shown at its
            ' stored width when it is 1; Column12, Column13 and Column21 also take their header
            ' text from a setting.
            If bas261 = "" Or bas261 = 0 Then
                Column12.Visible = False
            ElseIf bas261 = 1 Then
                Column12.Visible = True
                Column12.Width = bas270
                Column12.HeaderText = bas262
            End If
            If bas264 = "" Or bas264 = 0 Then
                Column13.Visible = False
            ElseIf bas264 = 1 Then
                Column13.Visible = True
                Column13.Width = bas271
                Column13.HeaderText = bas263
            End If

            If bas265 = "" Or bas265 = "0" Then
                Column21.Visible = False
            ElseIf bas265 = 1 Then
                Column21.Visible = True
                Column21.Width = bas272
                Column21.HeaderText = bas266
            End If
            ' One setting, bas282, controls three columns together, all at width bas273.
            If bas282 = "" Or bas282 = "0" Then
                Column22.Visible = False
                Column23.Visible = False
                Column57.Visible = False
            ElseIf bas282 = 1 Then
                Column22.Visible = True
                Column22.Width = bas273
                Column23.Visible = True
                Column23.Width = bas273
                Column57.Visible = True
                Column57.Width = bas273
            End If

            If bas283 = "" Or bas283 = 0 Then
                Column14.Visible = False
            ElseIf bas283 = 1 Then
                Column14.Visible = True
                Column14.Width = bas274
            End If

            ' bas285 at 0 hides Column8, Column9, Button4 and Label52 and disables TextBox40; at 1
            ' it shows those along with Label20, TextBox40, Label120 and TextBox18.
            If bas285 = 0 Then
                Column8.Visible = False
                Column9.Visible = False
                TextBox40.Enabled = False
                Button4.Visible = False
                Label52.Visible = False
            ElseIf bas285 = 1 Then
                Column8.Visible = True
                Column8.Width = bas276
                Column9.Visible = True
                Label20.Visible = True
                TextBox40.Visible = True
                Label120.Visible = True
                TextBox18.Visible = True
                Button4.Visible = True
                Label52.Visible = True
            End If
            If bas290 = 0 Then
                Column26.Visible = False
            ElseIf bas290 = 1 Then
                Column26.Visible = True
                Column26.Width = bas281
            End If
            If bas240 = "0" Then
                Panel4.Visible = False
            ElseIf bas240 = "1" Then
                Panel4.Visible = True
            End If

            If bas289 = "" Or bas289 = "0" Then
                Column24.Visible = False
            ElseIf bas289 = 1 Then
                Column24.Visible = True
                Column24.Width = bas280
            End If
            ' Column28 takes the same width setting, bas280, as Column24.
            If bas286 = "" Or bas286 = "0" Then
                Column28.Visible = False
            ElseIf bas286 = 1 Then
                Column28.Visible = True
                Column28.Width = bas280
            End If
            ' Column44 and Column49 are shown only when both bas653 and bas337 are "1"; bas653
            ' alone controls the labels and TextBox41.
            If bas653 = "1" Then
                Label25.Visible = True
                Label32.Visible = True
                TextBox41.Visible = True
                Label106.Visible = True
                If bas337 = "1" Then
                    Column44.Visible = True
                    Column49.Visible = True
                Else
                    Column44.Visible = False
                    Column49.Visible = False
                End If
            Else
                Label25.Visible = False
                Label32.Visible = False
                TextBox41.Visible = False
                Label106.Visible = False
                Column44.Visible = False
                Column49.Visible = False
            End If


            ''''''''''''''''' نظام لغة الكتابة 
            If bas336 = 0 Then
                ' Index 1 is taken only when a second input language is installed; with one, the
                ' current language stays.
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
            ElseIf bas336 = 1 And InputLanguage.InstalledInputLanguages.Count > 1 Then
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
            End If
            ' bas355 from 0 to 9 fills ComboBox6 with one of ten fixed price-type texts; any other
            ' value leaves ComboBox6 unchanged.
            If bas355 = 0 Then
                ComboBox6.Text = "مستهلك"
            ElseIf bas355 = 1 Then
                ComboBox6.Text = "مفرق"
            ElseIf bas355 = 2 Then
                ComboBox6.Text = "تصدير"
            ElseIf bas355 = 3 Then
                ComboBox6.Text = "موزع"
            ElseIf bas355 = 4 Then
                ComboBox6.Text = "1/2جملة"
            ElseIf bas355 = 5 Then
                ComboBox6.Text = "جملة"
            ElseIf bas355 = 6 Then
                ComboBox6.Text = "آخر بيع"
            ElseIf bas355 = 7 Then
                ComboBox6.Text = "السعر الوسطي"
            ElseIf bas355 = 8 Then
                ComboBox6.Text = "آخر شراء"
            ElseIf bas355 = 9 Then
                ComboBox6.Text = "سعرآخر بيع للزبون"

            End If


            ' A number of 0 starts a new bill through ToolStripButton1_Click; a positive number is
            ' put in ToolStripTextBox1 and its Leave handler is called directly, as if the user
            ' had typed it and left the box. A negative number does neither.
            If now_number_bill = 0 Then
                ToolStripButton1_Click(sender, e)
            ElseIf now_number_bill > 0 Then
                ToolStripTextBox1.Text = now_number_bill
                ToolStripTextBox1_Leave(sender, e)


            End If
            Try
                ' The menu list comes from drarador014 rows matching snnb2 and snnb3, sorted by
                ' taa03. A taa04 value is added only when it differs from the previous row's, so
                ' only back-to-back repeats are skipped: taa04 values A, A, B, A add A, B, A. A
                ' failure here shows A3044 and setup carries on.
                strsql16 = "select * from drarador014 where taa02= @taa02 and taa05= @taa05 order by taa03"
                data_adapter16 = New SqlDataAdapter(strsql16, CSUD)
                ' Concatenating with "" turns a Nothing value into an empty string before it is
                ' passed as the parameter.
                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa02", "" & snnb2)
                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa05", "" & snnb3)
                data_set16 = New DataSet
                data_adapter16.Fill(data_set16)
                kk16 = data_set16.Tables(0).Rows.Count - 1
                For r As Integer = 0 To kk16
                    data_row16 = data_set16.Tables(0).Rows(r)
                    If r = 0 Then
                        r1_n1 = data_row16.Item("taa04")
                        ToolStripSplitButton3.DropDownItems.Add(r1_n1)
                        r1_n2 = r1_n1
                    Else
                        r1_n1 = data_row16.Item("taa04")
                        If r1_n1 <> r1_n2 Then
                            ToolStripSplitButton3.DropDownItems.Add(r1_n1)
                            r1_n2 = r1_n1
                        End If
                    End If


                Next
            Catch ex As Exception
                MsgBox(ex.Message, vbExclamation, "DorroRio - A3044")
            End Try
            ' hoo1 is set only after the bill has been opened and the menu filled.
            hoo1 = 1
            ' The remaining columns follow one rule, shown when their setting is 1 and hidden
            ' otherwise; the settings run from bas356 to bas374 but the columns are not numbered
            ' in step, for example bas360 drives Column31 and bas371 drives Column45.
            If bas356 = 1 Then
                Column30.Visible = True
            Else
                Column30.Visible = False
            End If
            If bas357 = 1 Then
                Column50.Visible = True
            Else
                Column50.Visible = False
            End If
            If bas358 = 1 Then
                Column51.Visible = True
            Else
                Column51.Visible = False
            End If
            If bas359 = 1 Then
                Column52.Visible = True
            Else
                Column52.Visible = False
            End If
            If bas360 = 1 Then
                Column31.Visible = True
            Else
                Column31.Visible = False
            End If

            If bas361 = 1 Then
                Column33.Visible = True
            Else
                Column33.Visible = False
            End If
            If bas362 = 1 Then
                Column34.Visible = True
            Else
                Column34.Visible = False
            End If
            If bas363 = 1 Then
                Column35.Visible = True
            Else
                Column35.Visible = False
            End If
            If bas364 = 1 Then
                Column36.Visible = True
            Else
                Column36.Visible = False
            End If
            If bas365 = 1 Then
                Column37.Visible = True
            Else
                Column37.Visible = False
            End If
            If bas366 = 1 Then
                Column38.Visible = True
            Else
                Column38.Visible = False
            End If
            If bas367 = 1 Then
                Column39.Visible = True
            Else
                Column39.Visible = False
            End If
            If bas368 = 1 Then
                Column40.Visible = True
            Else
                Column40.Visible = False
            End If
            If bas369 = 1 Then
                Column41.Visible = True
            Else
                Column41.Visible = False
            End If
            If bas370 = 1 Then
                Column42.Visible = True
            Else
                Column42.Visible = False
            End If
            If bas371 = 1 Then
                Column45.Visible = True
            Else
                Column45.Visible = False
            End If
            If bas372 = 1 Then
                Column46.Visible = True
            Else
                Column46.Visible = False
            End If
            If bas373 = 1 Then
                Column47.Visible = True
            Else
                Column47.Visible = False
            End If
            If bas374 = 1 Then
                Column48.Visible = True
            Else
                Column48.Visible = False
            End If

            ' Reached only when no step above let an exception escape to the outer Catch.
            Form_Load167 = 0
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4158")
        End Try
    End Sub
    ''' <summary>
    ''' Finds the earliest bill, by bdate then bnumber, whose amo1 equals t1 and that has a
    ''' non-empty sum2 or amo3, and leaves its sum2 in bbb103 and its amo3 in qqq103. With no match
    ''' both become empty; on an exception A4387 is shown and both keep whatever they held before.
    ''' </summary>
    Public Sub Get_bayan1(ByVal t1 As String)
        Try
            ' SQL evaluates AND before OR, so the condition means amo1 matching with either sum2
            ' or amo3 non-empty; TOP 1 with this ORDER BY picks the oldest such bill.
            strSQL40 = "select top 1 * from bill where amo1 = @amo1 and sum2 <> '' or amo1 = @amo1 and amo3 <> '' order by bdate,bnumber "
            data_adapter40 = New SqlDataAdapter(strSQL40, CSUD)
            data_adapter40.SelectCommand.Parameters.AddWithValue("@amo1", "" & t1)
            data_set40 = New DataSet
            data_adapter40.Fill(data_set40)
            kk40 = data_set40.Tables(0).Rows.Count - 1
            If kk40 >= 0 Then
                ' TOP 1 returns at most one row, so kk40 is 0 here and this is that single row.
                data_row40 = data_set40.Tables(0).Rows(kk40)
                bbb103 = data_row40.Item("sum2")
                qqq103 = data_row40.Item("amo3")
            Else
                bbb103 = ""
                qqq103 = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4387")
        End Try
    End Sub
    ''' <summary>
    ''' Sets the check cell (column 0) of DataGridView2 rows 0 through dr12 to match CheckBox2.
    ''' lap_datagridveiw2 runs first and dr12 is read only after it returns; when dr12 is -1 no row
    ''' changes.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        Call lap_datagridveiw2()
        For zz As Integer = 0 To dr12
            If CheckBox2.Checked = True Then
                Me.DataGridView2.Rows(zz).Cells(0).Value = True
            Else
                Me.DataGridView2.Rows(zz).Cells(0).Value = False
            End If
        Next
    End Sub
End Class
