' Sets up and drives an order invoice screen. The Load handler first requires at least one store
' row; if there is none it closes and opens Form62. Otherwise it fills the combo boxes and
' accounts, shows, hides and sizes grid columns and labels from shared setting values, and picks a
' price level. It then either starts a new bill or opens the bill number handed over in the shared
' `number` value, and fills a split-button menu from drarador014. The small handlers refresh on
' cell entry, take a pending `uio` value once on activation, and check or uncheck all list items
' together.
Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs refdata each time a grid cell is entered. Any exception is discarded, so a failed
    ''' refresh shows no message and leaves the grid usable.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            refdata()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' `uio` reaches TextBox2 only when `hoo` is 1, and `hoo` is reset at once. Later activations
    ''' therefore keep whatever the user has typed since.
    ''' </summary>
    Private Sub Form143_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If hoo = 1 Then
            TextBox2.Text = uio
            hoo = 0
        End If
    End Sub

    Private Sub Form143_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
            Me.Text = "فاتورة طلبيات بيع " & comp_name
            ' An empty `number` means no bill was requested. For example, "" becomes 0 here, so
            ' `now_number_bill` is 0 and the new-bill branch runs near the end of Load.
            If number = "" Then
                number = 0
            End If
            Me.now_number_bill = number
            ' `number` is cleared after it is copied, so the next time this screen opens it does
            ' not reuse the same bill number.
            number = ""
            first = 1

            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            ' `kk2` is the last row index, so an empty store table gives -1 and takes the branch
            ' below.
            kk2 = (data_set2.Tables(0).Rows.Count) - 1
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                ' Form62 is created before this form closes and is shown afterwards. Exit Sub then
                ' skips the rest of setup, which would otherwise work on a closed form.
                Dim f1 As New Form62
                Me.Close()
                stor = 1
                f1.Show()
                Exit Sub
            End If
            lode_comb2()
            cler_datagrid()
            lode_comb19()
            lode_comb9()
            lod_c4()
            lod_c12()

            ' ComboBox1 gets `selw` only after the combo loaders above have run.
            Me.ComboBox1.Text = selw
            ' `msg2` is changed between calls, so each group of mony_acounts calls runs with its
            ' own value: 1 for the three sales accounts, 3 for d_payment and 2 for selbox.
            msg2 = 1
            mony_acounts(m_sel)
            mony_acounts(m_sdis_s)
            mony_acounts(m_tran_s)
            msg2 = 3
            mony_acounts(d_payment)
            msg2 = 2
            mony_acounts(selbox)
            ' An account that is not made or linked closed the screen there: its setup stops, as
            ' for a missing store above (going on reached the closed grid, A2404).
            If IsDisposed Then Exit Sub
            lode_comb3()
            lode_comb()
            lode_comb20()

            ' Values of `bas30` other than 0, 1 and 2 leave every radio button as the designer set
            ' it.
            If bas30 = 1 Then
                RadioButton3.Checked = True
            ElseIf bas30 = 0 Then
                RadioButton4.Checked = True
            ElseIf bas30 = 2 Then
                RadioButton1.Checked = True
            End If
            redo = 0
            ' With `bas653` equal to "1`", the four labels show and Label15 carries `bas38`.
            ' Otherwise they are hidden, and Label15 and Label25 are set to 0.
            If bas653 = "1" Then
                Label15.Visible = True
                Label16.Visible = True
                Label25.Visible = True
                Label32.Visible = True
                Label15.Text = bas38
            Else
                Label15.Visible = False
                Label16.Visible = False
                Label25.Visible = False
                Label32.Visible = False
                Label15.Text = 0
                Label25.Text = 0
            End If
            If bas62 = "0" Then
                Column1.Visible = False
            ElseIf bas62 = "1" Then
                Column1.Visible = True
                Column1.Width = bas50
            End If
            ' `close_lan` "1" and "3" configure the same columns and ComboBox2. "2" uses
            ' ComboBox13 and the alternate columns 15, 18, 19 and 20 instead. Each setting shows
            ' at most one column of each pair. Any other `close_lan` value leaves the designer
            ' layout.
            If close_lan = "1" Then
                If snumshow = 0 Then
                    Column2.Visible = False
                    Column15.Visible = False
                ElseIf snumshow = 1 Then
                    Column2.Visible = True
                    Column2.Width = bas43
                    Column15.Visible = False
                End If
                ComboBox2.Visible = True
                ComboBox13.Visible = False
                If bas19 = 0 Then
                    Column11.Visible = False
                    Column18.Visible = False
                ElseIf bas19 = 1 Then
                    Column11.Visible = True
                    Column11.Width = bas57
                    Column18.Visible = False
                End If
                If bas14 = 0 Then
                    Column4.Visible = False
                    Column19.Visible = False
                ElseIf bas14 = 1 Then
                    Column4.Visible = True
                    Column4.Width = bas54
                    Column19.Visible = False
                End If

                If bas17 = 0 Then
                    Column6.Visible = False
                    Column5.Visible = False
                    Column20.Visible = False
                ElseIf bas17 = 1 Then
                    Column5.Visible = True
                    ' The width setting is held as text, so Val turns it into a number first.
                    Column5.Width = Val(bas55)
                    Column6.Visible = True
                    Column6.Width = Val(bas55)
                    Column20.Visible = False
                End If
            ElseIf close_lan = "2" Then
                ' For example, with `close_lan` "2" and `bas19` = 1, Column11 is hidden and
                ' Column18 shows with width `bas57`.
                If snumshow = 0 Then
                    Column2.Visible = False
                    Column15.Visible = False
                ElseIf snumshow = 1 Then
                    Column15.Visible = True
                    Column15.Width = bas43
                    Column2.Visible = False
                End If
                ComboBox2.Visible = False
                ComboBox13.Visible = True
                If bas19 = 0 Then
                    Column11.Visible = False
                    Column18.Visible = False
                ElseIf bas19 = 1 Then
                    Column11.Visible = False
                    Column18.Width = bas57
                    Column18.Visible = True
                End If
                If bas14 = 0 Then
                    Column4.Visible = False
                    Column19.Visible = False
                ElseIf bas14 = 1 Then
                    Column4.Visible = False
                    Column19.Width = bas54
                    Column19.Visible = True
                End If

                If bas17 = 0 Then
                    Column6.Visible = False
                    Column5.Visible = False
                    Column20.Visible = False
                ElseIf bas17 = 1 Then
                    Column5.Visible = True
                    Column5.Width = Val(bas55)
                    Column20.Visible = True
                    Column20.Width = Val(bas55)
                    Column6.Visible = False
                End If

            ElseIf close_lan = "3" Then
                If snumshow = 0 Then
                    Column2.Visible = False
                    Column15.Visible = False
                ElseIf snumshow = 1 Then
                    Column2.Visible = True
                    Column2.Width = bas43
                    Column15.Visible = False
                End If
                ComboBox2.Visible = True
                ComboBox13.Visible = False
                If bas19 = 0 Then
                    Column11.Visible = False
                    Column18.Visible = False
                ElseIf bas19 = 1 Then
                    Column11.Visible = True
                    Column11.Width = bas57
                    Column18.Visible = False
                End If
                If bas14 = 0 Then
                    Column4.Visible = False
                    Column19.Visible = False
                ElseIf bas14 = 1 Then
                    Column4.Visible = True
                    Column4.Width = bas54
                    Column19.Visible = False
                End If

                If bas17 = 0 Then
                    Column6.Visible = False
                    Column5.Visible = False
                    Column20.Visible = False
                ElseIf bas17 = 1 Then
                    Column5.Visible = True
                    Column5.Width = Val(bas55)
                    Column6.Visible = True
                    Column6.Width = Val(bas55)
                    Column20.Visible = False
                End If
            End If
            ' When `fidshow` or `sdis` is 1, the shown column also takes its header text from a
            ' setting (`bas59` or `bas60`).
            If fidshow = 0 Then
                Column12.Visible = False
            ElseIf fidshow = 1 Then
                Column12.Visible = True
                Column12.Width = bas51
                Column12.HeaderText = bas59
            End If
            If sdis = 0 Then
                Column13.Visible = False
            ElseIf sdis = 1 Then
                Column13.Visible = True
                Column13.Width = bas52
                Column13.HeaderText = bas60
            End If

            ' An empty or "0" value hides the columns. A value equal to 1 shows them with the
            ' configured width. Any other value leaves them as designed.
            If bas140 = "" Or bas140 = "0" Then
                Column21.Visible = False
            ElseIf bas140 = 1 Then
                Column21.Visible = True
                Column21.Width = bas144
                Column21.HeaderText = bas143
            End If
            If bas142 = "" Or bas142 = "0" Then
                Column22.Visible = False
                Column23.Visible = False
            ElseIf bas142 = 1 Then
                Column22.Visible = True
                Column22.Width = bas145
                Column23.Visible = True
                Column23.Width = bas145
            End If
            If bas141 = "" Or bas141 = "0" Then
                Column24.Visible = False
            ElseIf bas141 = 1 Then
                Column24.Visible = True
                Column24.Width = bas146
            End If
            If bas1 = 0 Then
                Column14.Visible = False
            ElseIf bas1 = 1 Then
                Column14.Visible = True
                Column14.Width = bas53
            End If
            ' Hiding this group also moves Label26 and TextBox6 to fixed coordinates. The `bas18`
            ' = 1 branch does not move them, so they keep their designer positions.
            If bas18 = 0 Then
                Column8.Visible = False
                Column9.Visible = False
                Label20.Visible = False
                Label23.Visible = False
                Label120.Visible = False
                TextBox18.Visible = False
                Button4.Visible = False

                Label26.Location = New System.Drawing.Point(545, 520)
                TextBox6.Location = New System.Drawing.Point(428, 518)
            ElseIf bas18 = 1 Then
                Column8.Visible = True
                Column8.Width = bas56
                Column9.Visible = True
                Label20.Visible = True
                Label23.Visible = True
                Label120.Visible = True
                TextBox18.Visible = True
                Button4.Visible = True
            End If
            If bas20 = 0 Then
                Column17.Visible = False
            ElseIf bas20 = 1 Then
                Column17.Visible = True
                Column17.Width = bas58
            End If

            If bas21 = 0 Then
                ComboBox7.Visible = False
                ComboBox8.Visible = False
                ComboBox9.Visible = False
                ComboBox10.Visible = False
                Label125.Visible = False
                Label126.Visible = False
                Label36.Visible = False
                Label37.Visible = False
            ElseIf bas21 = 1 Then
                ComboBox7.Visible = True
                ComboBox8.Visible = True
                ComboBox9.Visible = True
                ComboBox10.Visible = True
                Label125.Visible = True
                Label126.Visible = True
                Label36.Visible = True
                Label37.Visible = True
            End If
            ' The amount controls are hidden when `aml` is 0. Otherwise they are shown only when
            ' `bas22` is "1"; any other `bas22` value leaves them unchanged.
            If aml = 0 Then
                ComboBox3.Visible = False
                TextBox1.Visible = False
                Label3.Visible = False
                Label9.Visible = False
            ElseIf bas22 = "1" Then
                ComboBox3.Visible = True
                TextBox1.Visible = True
                Label3.Visible = True
                Label9.Visible = True
            End If
            If bas13 = 0 Then
                ' bas13 picks the first or second installed input language; the second only when
                ' one is installed (with one, the current language stays).
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
            ElseIf bas13 = 1 And InputLanguage.InstalledInputLanguages.Count > 1 Then
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
            End If

            ' `smony` selects one of ten price-level captions, from 0 to 9. Any other value leaves
            ' ComboBox6 with whatever text it already has.
            If smony = 0 Then
                ComboBox6.Text = "مستهلك"
            ElseIf smony = 1 Then
                ComboBox6.Text = "مفرق"
            ElseIf smony = 2 Then
                ComboBox6.Text = "تصدير"
            ElseIf smony = 3 Then
                ComboBox6.Text = "موزع"
            ElseIf smony = 4 Then
                ComboBox6.Text = "1/2جملة"
            ElseIf smony = 5 Then
                ComboBox6.Text = "جملة"
            ElseIf smony = 6 Then
                ComboBox6.Text = "آخر بيع"
            ElseIf smony = 7 Then
                ComboBox6.Text = "السعر الوسطي"
            ElseIf smony = 8 Then
                ComboBox6.Text = "آخر شراء"
            ElseIf smony = 9 Then
                ComboBox6.Text = "سعرآخر بيع للزبون"
            End If


            ' A new bill runs the same handler as ToolStripButton1. A positive number is placed in
            ' ToolStripTextBox1, and that box's Leave handler runs with Load's own sender and e. A
            ' negative number takes neither path.
            If now_number_bill = 0 Then
                Call ToolStripButton1_Click(sender, e)
            ElseIf now_number_bill > 0 Then
                Me.ToolStripTextBox1.Text = now_number_bill
                Call ToolStripTextBox1_Leave(sender, e)
            End If
            If ucbs = "1" Then
                Me.ToolStripButton12.Enabled = True
            Else
                Me.ToolStripButton12.Enabled = False
            End If

            Try
                ' The two filters are passed as parameters. `If(x, "")` passes an empty string in
                ' place of Nothing.
                strsql16 = "select * from drarador014 where taa02= @taa02 and taa05= @taa05 order by taa03"
                data_adapter16 = New SqlClient.SqlDataAdapter(strsql16, CSUD)
                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa02", If(snnb2, ""))
                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                data_set16 = New DataSet()
                data_adapter16.Fill(data_set16)
                kk16 = (data_set16.Tables(0).Rows.Count) - 1

                ' A `taa04` value is added only when it differs from the previous row's value. The
                ' rows are ordered by `taa03`, not `taa04`, so only adjacent repeats collapse. For
                ' example, A, A, B, A gives the menu items A, B, A.
                For m = 0 To kk16
                    data_row16 = data_set16.Tables(0).Rows(m)
                    If m = 0 Then
                        r1_n1 = data_row16.Item("taa04")
                        Me.ToolStripSplitButton3.DropDownItems.Add(r1_n1)
                        r1_n2 = r1_n1
                    Else
                        r1_n1 = data_row16.Item("taa04")
                        If r1_n1 <> r1_n2 Then
                            Me.ToolStripSplitButton3.DropDownItems.Add(r1_n1)
                            r1_n2 = r1_n1
                        End If
                    End If
                Next
            Catch ex As Exception
                ' This inner catch reports its own error and lets Load continue, so `hoo1` is
                ' still set when only the menu fill fails.
                MsgBox(ex.Message, vbExclamation, "DorroRio - A3044")
            End Try
            ' `hoo1` is set only when Load runs to this point without an error reaching the outer
            ' catch.
            hoo1 = 1
        Catch ex As Exception
            ' Any other setup error, including one from the early store check, lands here. The
            ' remaining steps of Load are then skipped.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4178")
        End Try
    End Sub

    ''' <summary>
    ''' Copies CheckBox2's state to every ListView1 item. With an empty list, both loops run zero
    ''' times.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            For i = 0 To ListView1.Items.Count - 1
                ListView1.Items(i).Checked = True
            Next
        Else
            For i = 0 To ListView1.Items.Count - 1
                ListView1.Items(i).Checked = False
            Next
        End If
    End Sub

End Class
