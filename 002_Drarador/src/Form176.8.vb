' Sets up the sales-return invoice screen when Process5 exits, so it runs once per opening. It
' works through shared module-level settings (the bas*, close_lan, aml and number values) and the
' screen's own loader routines. The order is fixed: probe bill3, restore the search mode, check
' that stores exist, fill the combos and accounts, show or hide controls and grid columns, open a
' new or given bill, fill the drarador014 drop-down, then call one of the qr routines.
' Form_Load176 stays 1 while this runs, and the two early Exit Sub paths end setup after the
' screen has been closed.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Everything in here sits inside one outer Try, so an unexpected error skips all the remaining
    ''' steps and ends in the A4179 message.
    ''' </summary>
    Private Sub Process5_Exited(sender As Object, e As EventArgs) Handles Process5.Exited
        Try
            ' Held at 1 while controls are being set up and put back to 0 just before the qr
            ' routine runs.
            Form_Load176 = 1

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring2)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring2)
            Me.Text = "فاتورة مرتجع مبيعات " & comp_name

            Try
                ' Reads at most one bill3 row whose bill157 is empty; with no row kk3 is -1 and
                ' data_row3 keeps its previous value, and any failure runs tahdith205 instead
                ' while setup goes on.
                strSQL3 = "select top 1 * from bill3 where bill157 = '' order by bill157 asc"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= "0" Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                End If

            Catch ex As Exception
                Call tahdith205()
            End Try

            ' The search mode is kept in the Drarador/ranom/flat55 setting; an empty first-run
            ' value or anything other than 1, 2 or 3 is saved back as 1, so exactly one of the
            ' three radio buttons below ends up checked.
            serch_name1 = GetSetting("Drarador", "ranom", "flat55", "")

            If serch_name1 <> "1" And serch_name1 <> "2" And serch_name1 <> "3" Then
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

            ' An empty bas730 falls back to the fixed caption, so the label is never left blank.
            If bas730 <> "" Then
                ToolStripLabel7.Text = bas730
            Else
                ToolStripLabel7.Text = "المندوب"
            End If

            ' The bill number handed in through the shared number value is read once: empty means
            ' 0, it is copied to now_number_bill and then cleared, so a later opening starts at 0
            ' unless the caller sets it again.
            If number = "" Then
                number = "0"
            End If

            now_number_bill = number
            number = ""

            first = "1"


            ' Stores must exist before an invoice can be made; with no stores1 rows the user is
            ' told, this screen is closed, stor is set to 1, Form62 is shown and setup stops.
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then

                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                Dim FSF44 As New Form62()
                Me.Close()

                stor = "1"
                FSF44.Show()
                Exit Sub
            End If
            Call Lode_comb2()
            Call Cler_datagrid()
            Call ToolStripCombo2()
            Call Lode_comb19()
            Call Lode_comb9()
            Call Lod_c4()
            Call Lode_comb5()
            Call Lod_c12()


            ComboBox1.Text = bas406

            msg2 = "1"

            ' Each of the four account settings bas410 to bas413 goes through Mony_acounts in
            ' turn, before the remaining combos load.
            Call Mony_acounts(bas410)
            Call Mony_acounts(bas411)
            Call Mony_acounts(bas412)
            Call Mony_acounts(bas413)
            ' An account that is not made or linked closed the screen there: its setup stops, as
            ' for a missing store above (going on reached the closed grid, A2404).
            If IsDisposed Then Exit Sub


            Call Lode_comb3()
            Call Lode_comb()
            Call Lode_comb20()

            ' close_lan picks one of each pair of alternative controls: 1 and 3 both use the first
            ' set, 2 uses the second, and any other value leaves both as they were.
            If close_lan = "1" Or close_lan = "3" Then
                ToolStripComboBox2.Visible = True
                ToolStripComboBox4.Visible = False
            ElseIf close_lan = "2" Then
                ToolStripComboBox2.Visible = False
                ToolStripComboBox4.Visible = True
            End If

            If bas403 = "1" Then
                RadioButton3.Checked = True

            ElseIf bas403 = "0" Then
                RadioButton4.Checked = True

            ElseIf bas403 = "2" Then
                RadioButton1.Checked = True

            End If

            redo = "0"

            ComboBox14.Text = bas39

            ' For most flags in this block, 1 shows the controls and 0 hides them, and some also
            ' take an empty value as hidden; any other value leaves the controls as designed.
            If bas653 = "1" Then
                Label32.Visible = True
                Label25.Visible = True
                Column43.Visible = True
                Label13.Visible = True
                ComboBox14.Visible = True
                Label15.Visible = True

            ElseIf bas653 = "" Or bas653 = "0" Then
                Label32.Visible = False
                Label25.Visible = False
                Column43.Visible = False
                Label13.Visible = False
                ComboBox14.Visible = False
                Label15.Visible = False

            End If

            If bas378 = "0" Then
                Column1.Visible = False

            ElseIf bas378 = "1" Then
                Column1.Visible = True
                Column1.Width = bas434

            End If

            ' Each field has two columns and close_lan picks one: with 1 it is Column2, 11, 4 and
            ' 6, with 2 it is Column15, 18, 19 and 20, and the unused one is hidden; with
            ' close_lan 3 this whole block is skipped, so those columns keep their current state.
            If close_lan = "1" Then
                If bas380 = "0" Then
                    Column2.Visible = False
                    Column15.Visible = False

                ElseIf bas380 = "1" Then
                    Column2.Visible = True
                    Column2.Width = bas435
                    Column15.Visible = False

                End If

                ComboBox2.Visible = True
                ComboBox13.Visible = False

                If bas390 = "0" Then
                    Column11.Visible = False
                    Column18.Visible = False

                ElseIf bas390 = "1" Then
                    Column11.Visible = True
                    Column11.Width = bas446
                    Column18.Visible = False

                End If

                If bas387 = "0" Then
                    Column4.Visible = False
                    Column19.Visible = False

                ElseIf bas387 = "1" Then
                    Column4.Visible = True
                    Column4.Width = bas442
                    Column19.Visible = False

                End If

                If bas391 = "0" Then
                    Column6.Visible = False
                    Column5.Visible = False
                    Column20.Visible = False

                ElseIf bas391 = "1" Then
                    Column5.Visible = True
                    ' Val turns the width text into a number, so a text that starts with digits
                    ' gives those digits and one with no leading digits gives 0.
                    Column5.Width = Val(bas447)
                    Column6.Visible = True
                    Column6.Width = Val(bas447)
                    Column20.Visible = False

                End If
                TextBox2.Visible = True
                TextBox20.Visible = False
                ComboBox19.Visible = True
                ComboBox20.Visible = False

            ElseIf close_lan = "2" Then
                If bas380 = "0" Then
                    Column2.Visible = False
                    Column15.Visible = False

                ElseIf bas380 = "1" Then
                    Column15.Visible = True
                    Column15.Width = bas435
                    Column2.Visible = False

                End If
                ComboBox2.Visible = False
                ComboBox13.Visible = True

                If bas390 = "0" Then
                    Column11.Visible = False
                    Column18.Visible = False

                ElseIf bas390 = "1" Then
                    Column11.Visible = False
                    Column18.Width = bas446
                    Column18.Visible = True

                End If

                If bas387 = "0" Then
                    Column4.Visible = False
                    Column19.Visible = False

                ElseIf bas387 = "1" Then
                    Column4.Visible = False
                    Column19.Width = bas442
                    Column19.Visible = True

                End If

                If bas391 = "0" Then
                    Column6.Visible = False
                    Column5.Visible = False
                    Column20.Visible = False

                ElseIf bas391 = "1" Then
                    Column5.Visible = True
                    Column5.Width = Val(bas447)
                    Column20.Visible = True
                    Column20.Width = Val(bas447)
                    Column6.Visible = False

                End If

                TextBox2.Visible = False
                TextBox20.Visible = True
                ComboBox19.Visible = False
                ComboBox20.Visible = True
            End If

            If bas382 = "0" Then
                Column12.Visible = False

            ElseIf bas382 = "1" Then
                ' The header text comes from the bas394 setting, so this column shows whatever
                ' name is saved there rather than a fixed caption.
                Column12.Visible = True
                Column12.Width = bas437
                Column12.HeaderText = bas394

            End If

            If bas383 = "0" Then
                Column13.Visible = False

            ElseIf bas383 = "1" Then
                ' Same pattern as Column12: the bas383 flag sets visibility, bas438 the width and
                ' bas395 the caption.
                Column13.Visible = True
                Column13.Width = bas438
                Column13.HeaderText = bas395

            End If

            If bas384 = "" Or bas384 = "0" Then
                Column21.Visible = False

            ElseIf bas384 = "1" Then
                Column21.Visible = True
                Column21.Width = bas439
                Column21.HeaderText = bas396

            End If

            ' One flag controls two columns, and both get the single width bas440.
            If bas385 = "" Or bas385 = "0" Then
                Column22.Visible = False
                Column23.Visible = False

            ElseIf bas385 = "1" Then
                Column22.Visible = True
                Column22.Width = bas440
                Column23.Visible = True
                Column23.Width = bas440

            End If

            If bas392 = "" Or bas392 = "0" Then
                Column24.Visible = False

            ElseIf bas392 = "1" Then
                Column24.Visible = True
                Column24.Width = bas448

            End If

            If bas386 = "0" Then
                Column14.Visible = False

            ElseIf bas386 = "1" Then
                Column14.Visible = True
                Column14.Width = bas441

            End If

            ' bas388 switches Column8 and Column9 together with the label, text box and Button4
            ' group; only Column8 gets a saved width.
            If bas388 = "0" Then
                Column8.Visible = False
                Column9.Visible = False
                Label20.Visible = False
                TextBox40.Visible = False
                Label120.Visible = False
                TextBox18.Visible = False
                Button4.Visible = False

            ElseIf bas388 = "1" Then
                Column8.Visible = True
                Column8.Width = bas443
                Column9.Visible = True
                Label20.Visible = True
                TextBox40.Visible = True
                Label120.Visible = True
                TextBox18.Visible = True
                Button4.Visible = True
            End If

            If bas389 = "0" Then
                Column17.Visible = False

            ElseIf bas389 = "1" Then
                Column17.Visible = True
                Column17.Width = bas445

            End If

            If bas381 = "0" Then
                Column25.Visible = False

            ElseIf bas381 = "1" Then
                Column25.Visible = True
                Column25.Width = bas436

            End If

            If bas393 = "0" Then
                Column26.Visible = False

            ElseIf bas393 = "1" Then
                Column26.Visible = True
                Column26.Width = bas449

            End If

            If bas397 = "0" Then
                Panel1.Visible = False
            ElseIf bas397 = "1" Then
                Panel1.Visible = True
            End If

            ' aml shows or hides this group; when it is 1, close_lan decides whether ComboBox3 or
            ' ComboBox11 is the one shown.
            If aml = "0" Then
                ComboBox3.Visible = False
                ComboBox11.Visible = False
                TextBox1.Visible = False
                Label3.Visible = False
                Label9.Visible = False
            ElseIf aml = "1" Then
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox3.Visible = True
                    ComboBox11.Visible = False
                ElseIf close_lan = "2" Then
                    ComboBox3.Visible = False
                    ComboBox11.Visible = True
                End If
                TextBox1.Visible = True
                Label3.Visible = True
                Label9.Visible = True
            End If

            If bas402 = "0" Then
                ' Index 1 is taken only when a second input language is installed; with one, the
                ' current language stays.
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
            ElseIf bas402 = "1" And InputLanguage.InstalledInputLanguages.Count > 1 Then
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
            End If

            ' bas433 (0 to 9) chooses the starting price-type text in ComboBox6; any other value
            ' leaves its text unchanged.
            If bas433 = "0" Then
                ComboBox6.Text = "مستهلك"
            ElseIf bas433 = "1" Then
                ComboBox6.Text = "مفرق"
            ElseIf bas433 = "2" Then
                ComboBox6.Text = "تصدير"
            ElseIf bas433 = "3" Then
                ComboBox6.Text = "موزع"
            ElseIf bas433 = "4" Then
                ComboBox6.Text = "1/2جملة"
            ElseIf bas433 = "5" Then
                ComboBox6.Text = "جملة"
            ElseIf bas433 = "6" Then
                ComboBox6.Text = "آخر بيع"
            ElseIf bas433 = "7" Then
                ComboBox6.Text = "السعر الوسطي"
            ElseIf bas433 = "8" Then
                ComboBox6.Text = "آخر شراء"
            ElseIf bas433 = "9" Then
                ComboBox6.Text = "سعرآخر بيع للزبون"
            End If
            ' A bill number of 0 goes to ToolStripButton1_Click; otherwise the number goes into
            ' ToolStripTextBox1 and its Leave handler runs as if the user had typed it. The test
            ' compares text, so "12" > "0" holds.
            If now_number_bill = "0" Then
                ToolStripButton1_Click(sender, e)
            ElseIf now_number_bill > "0" Then

                ToolStripTextBox1.Text = now_number_bill
                ToolStripTextBox1_Leave(sender, e)

            End If

            Try


                ' A null snnb2 or snnb3 becomes an empty string through If(), so the parameters
                ' always have a value; rows come back sorted by taa03.
                strsql16 = "select * from drarador014 where taa02= @taa02 and taa05= @taa05 order by taa03"
                data_adapter16 = New SqlDataAdapter(strsql16, CSUD)
                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa02", If(snnb2, ""))
                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                data_set16 = New DataSet
                data_adapter16.Fill(data_set16)
                kk16 = data_set16.Tables(0).Rows.Count - 1
                ' Only repeats that come right after each other are skipped, because r1_n2
                ' remembers just the last value added; taa04 values A, A, B, A add A, B, A to the
                ' drop-down.
                For r16 As Integer = 0 To kk16
                    data_row16 = data_set16.Tables(0).Rows(r16)

                    If r16 = "0" Then
                        r1_n1 = data_row16("taa04")
                        ToolStripSplitButton3.DropDownItems.Add(r1_n1)
                        r1_n2 = r1_n1
                    Else
                        r1_n1 = data_row16("taa04")
                        If r1_n1 = r1_n2 Then
                        Else
                            ToolStripSplitButton3.DropDownItems.Add(r1_n1)
                            r1_n2 = r1_n1
                        End If
                    End If

                Next
            Catch ex As Exception
                ' An error filling the drop-down is only reported with code A3044, and setup goes
                ' on with the remaining columns.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - " & "A3044")
            End Try

            hoo1 = "1"
            ' From here each flag shows its column only when it is exactly 1; any other value,
            ' empty included, hides it.
            If bas454 = "1" Then
                Column30.Visible = True
            Else
                Column30.Visible = False
            End If
            If bas455 = "1" Then
                Column50.Visible = True
            Else
                Column50.Visible = False
            End If
            If bas456 = "1" Then
                Column51.Visible = True
            Else
                Column51.Visible = False
            End If
            If bas457 = "1" Then
                Column52.Visible = True
            Else
                Column52.Visible = False
            End If

            If bas458 = "1" Then
                Column31.Visible = True
            Else
                Column31.Visible = False
            End If
            If bas459 = "1" Then
                Column33.Visible = True
            Else
                Column33.Visible = False
            End If
            If bas460 = "1" Then
                Column34.Visible = True
            Else
                Column34.Visible = False
            End If
            If bas461 = "1" Then
                Column35.Visible = True
            Else
                Column35.Visible = False
            End If


            If bas462 = "1" Then
                Column36.Visible = True
            Else
                Column36.Visible = False
            End If
            If bas463 = "1" Then
                Column37.Visible = True
            Else
                Column37.Visible = False
            End If
            If bas464 = "1" Then
                Column38.Visible = True
            Else
                Column38.Visible = False
            End If
            If bas465 = "1" Then
                Column39.Visible = True
            Else
                Column39.Visible = False
            End If


            If bas466 = "1" Then
                Column40.Visible = True
            Else
                Column40.Visible = False
            End If
            If bas467 = "1" Then
                Column41.Visible = True
            Else
                Column41.Visible = False
            End If
            If bas468 = "1" Then
                Column42.Visible = True
            Else
                Column42.Visible = False
            End If
            If bas469 = "1" Then
                Column45.Visible = True
            Else
                Column45.Visible = False
            End If


            If bas470 = "1" Then
                Column46.Visible = True
            Else
                Column46.Visible = False
            End If
            If bas471 = "1" Then
                Column47.Visible = True
            Else
                Column47.Visible = False
            End If
            If bas472 = "1" Then
                Column48.Visible = True
            Else
                Column48.Visible = False
            End If

            ' Controls are now in their final state, so the flag is cleared before the qr routine
            ' runs.
            Form_Load176 = 0

            ' bas764 0 selects qr02; every other value, empty included, selects qr01.
            If bas764 = "0" Then
                Call qr02()
            Else
                Call qr01()
            End If

        Catch ex As Exception
            ' The error is shown with code A4179 and whatever setup was left is skipped.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - " & "A4179")
        End Try
    End Sub


End Class
