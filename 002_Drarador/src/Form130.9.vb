' Holds part of a sales-invoice form: the load routine that prepares the form and a routine that
' fills two side lists for the item in a chosen DataGridView2 row. Form130_Load sets the toolbar
' look, checks that at least one store exists, runs the combo and account loaders, and applies the
' saved flags (bas21, bas13, smony). It then either starts a fresh bill or reloads bill number
' now_number_bill. infooo2 reads the item key from the grid and queries drarador025, treetable1,
' drarador023 and stores1. It fills ListView4 with five price tiers and ListView5 with per-store
' quantities scaled by the item's factor. The grid, the ListViews and fields such as tgbn,
' new_billl and doo_info1 are shared with the rest of the form.
Imports DevComponents.DotNetBar

Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ListView4 and ListView5 for DataGridView2 row t1. Any exception, such as t1 out of
    ''' range, ends the method silently in the empty Catch, leaving whatever was added so far.
    ''' </summary>
    Public Sub infooo2(ByVal t1 As Integer)
        Try
            ' Both guards run before tgbn is touched, so a skipped call does not count as the last
            ' row shown.
            If new_billl = 1 Then
                Exit Sub
            End If
            If doo_info1 = 2 Then
                Exit Sub
            End If
            ' tgbn remembers the last row shown, so repeated calls for the same row do no work.
            ' The check needs tgbn > 0, so row 0 is reloaded every time: calling with 3 then 3
            ' returns at once, but 0 then 0 runs twice.
            If tgbn = -1 Then
                tgbn = t1
            ElseIf tgbn = t1 And tgbn > 0 Then
                Exit Sub
            Else
                tgbn = t1
            End If
            ' The lists are cleared before the key check, so a row with an empty key leaves both
            ' lists empty rather than showing the previous item.
            ListView5.Items.Clear()
            ListView4.Items.Clear()
            Dim y01 As String
            Dim y0 As String = DataGridView2.Rows(t1).Cells("Column1").Value
            Label17.Text = y0
            Label20.Text = DataGridView2.Rows(t1).Cells("Column2").Value
            If y0 = Nothing Or y0 = "" Then
                Exit Sub
            End If
            strSQL1 = "select * from drarador025 where taa01 = @taa01 and taa440 ='1'"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", y0)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the row count minus one, so the method goes on only when exactly one row
            ' matches; zero rows gives -1 and two rows gives 1, and both leave the lists empty.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 <> 0 Then
                Exit Sub
            End If
            data_row1 = data_set1.Tables(0).Rows(kk1)

            ' Quantity row for the item's taa05 key. If several rows match, the last one is used.
            ' With no row, s20 to s36 stay 0, so every quantity below stays 0.
            strSQL34 = "select * from treetable1 where mcom = @mcom "
            data_adapter34 = New SqlClient.SqlDataAdapter(strSQL34, CSUD)
            data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", data_row1.Item("taa05").ToString())
            data_set34 = New DataSet
            data_adapter34.Fill(data_set34)
            kk34 = data_set34.Tables(0).Rows.Count - 1
            Dim s20 As Decimal
            Dim s21 As Decimal
            Dim s22 As Decimal
            Dim s23 As Decimal
            Dim s24 As Decimal
            Dim s25 As Decimal
            Dim s26 As Decimal
            Dim s27 As Decimal
            Dim s28 As Decimal
            Dim s29 As Decimal
            Dim s30 As Decimal
            Dim s31 As Decimal
            Dim s32 As Decimal
            Dim s33 As Decimal
            Dim s34 As Decimal
            Dim s35 As Decimal
            Dim s36 As Decimal
            Dim ss34 As Decimal
            Dim ss35 As Decimal
            Dim ss36 As Decimal
            Dim ss37 As Decimal
            Dim ss38 As Decimal
            Dim ss39 As Decimal
            Dim ss40 As Decimal
            Dim ss41 As Decimal
            Dim ss42 As Decimal
            Dim ss43 As Decimal
            Dim ss44 As Decimal
            Dim ss45 As Decimal
            Dim ss46 As Decimal
            Dim ss47 As Decimal
            Dim ss48 As Decimal
            Dim ss51 As Decimal
            Dim ss52 As Decimal
            If kk34 >= 0 Then
                data_row34 = data_set34.Tables(0).Rows(kk34)
                s20 = Val(data_row34.Item("trem34"))
                s21 = Val(data_row34.Item("trem41"))
                s22 = Val(data_row34.Item("trem42"))
                s23 = Val(data_row34.Item("trem43"))
                s24 = Val(data_row34.Item("trem44"))
                s25 = Val(data_row34.Item("trem45"))
                s26 = Val(data_row34.Item("trem46"))
                s27 = Val(data_row34.Item("trem47"))
                s28 = Val(data_row34.Item("trem48"))
                s29 = Val(data_row34.Item("trem49"))
                s30 = Val(data_row34.Item("trem50"))
                s31 = Val(data_row34.Item("trem51"))
                s32 = Val(data_row34.Item("trem52"))
                s33 = Val(data_row34.Item("trem53"))
                s34 = Val(data_row34.Item("trem54"))
                s35 = Val(data_row34.Item("trem55"))
                s36 = Val(data_row34.Item("trem71"))
            Else
                ss34 = 0
                ss35 = 0
                ss36 = 0
                ss37 = 0
                ss38 = 0
                ss39 = 0
                ss40 = 0
                ss41 = 0
                ss42 = 0
                ss43 = 0
                ss44 = 0
                ss45 = 0
                ss46 = 0
                ss47 = 0
                ss48 = 0
                ss51 = 0
            End If

            Dim s5 As Decimal
            Dim s4 As Decimal
            Dim s3 As Decimal
            Dim s2 As Decimal
            Dim s1 As Decimal

            ' Price tiers for the same key come from drarador023. If several rows match, the last
            ' one is used, and if none match every tier shows 0.
            strSQL34 = "select * from drarador023 where taa03 = @taa03 "
            data_adapter34 = New SqlClient.SqlDataAdapter(strSQL34, CSUD)
            data_adapter34.SelectCommand.Parameters.AddWithValue("@taa03", y0)
            data_set34 = New DataSet
            data_adapter34.Fill(data_set34)
            kk34 = data_set34.Tables(0).Rows.Count - 1
            If kk34 >= 0 Then
                data_row34 = data_set34.Tables(0).Rows(kk34)
                s5 = Val(data_row34.Item("taa10"))
                s4 = Val(data_row34.Item("taa09"))
                s3 = Val(data_row34.Item("taa08"))
                s2 = Val(data_row34.Item("taa07"))
                s1 = Val(data_row34.Item("taa06"))
            Else
                s5 = 0
                s4 = 0
                s3 = 0
                s2 = 0
                s1 = 0
            End If
            ' The five ListView4 rows take taa06 to taa10 in that order; the first four labels are
            ' the same texts offered in ComboBox6 by Form130_Load.
            item = ListView4.Items.Add("جملة")
            item.SubItems.Add(s1)
            item = ListView4.Items.Add("1/2جملة")
            item.SubItems.Add(s2)
            item = ListView4.Items.Add("موزع")
            item.SubItems.Add(s3)
            item = ListView4.Items.Add("تصدير")
            item.SubItems.Add(s4)
            item = ListView4.Items.Add("المستهلك")
            item.SubItems.Add(s5)
            ' jjkcddq is the multiplier for every store quantity. It is the item's taa07 for the
            ' five listed categories when taa07 is positive, and 1 for every other category or
            ' value.
            Dim jjkcddq As Decimal
            If data_row1.Item("taa03") = "معدنية 2.5" _
             Or data_row1.Item("taa03") = "معدنية 5" _
             Or data_row1.Item("taa03") = "خشب 5" _
             Or data_row1.Item("taa03") = "عامودية" _
             Or data_row1.Item("taa03") = "ابواب" Then
                If data_row1.Item("taa07") > 0 Then
                    jjkcddq = data_row1.Item("taa07")
                Else
                    jjkcddq = 1
                End If
            ElseIf data_row1.Item("taa03") = "الرول" Then
                jjkcddq = 1
            Else
                jjkcddq = 1
            End If
            ' Dividing by 1/jjkcddq multiplies by jjkcddq: with s20 = 12 and taa07 = 2.5, 12 / 0.4
            ' gives 30. The result is passed through Format with the countn pattern and read back
            ' with CDbl. Quantities of zero or below are skipped and stay 0.
            If s20 > 0 Then
                ss34 = s20 / (1 / jjkcddq)
                ss34 = CDbl(Format(ss34, countn))
            End If
            If s21 > 0 Then
                ss35 = s21 / (1 / jjkcddq)
                ss35 = CDbl(Format(ss35, countn))
            End If
            If s22 > 0 Then
                ss36 = s22 / (1 / jjkcddq)
                ss36 = CDbl(Format(ss36, countn))
            End If
            If s23 > 0 Then
                ss37 = s23 / (1 / jjkcddq)
                ss37 = CDbl(Format(ss37, countn))
            End If
            If s24 > 0 Then
                ss38 = s24 / (1 / jjkcddq)
                ss38 = CDbl(Format(ss38, countn))
            End If
            If s25 > 0 Then
                ss39 = s25 / (1 / jjkcddq)
                ss39 = CDbl(Format(ss39, countn))
            End If
            If s26 > 0 Then
                ss40 = s26 / (1 / jjkcddq)
                ss40 = CDbl(Format(ss40, countn))
            End If
            If s27 > 0 Then
                ss41 = s27 / (1 / jjkcddq)
                ss41 = CDbl(Format(ss41, countn))
            End If
            If s28 > 0 Then
                ss42 = s28 / (1 / jjkcddq)
                ss42 = CDbl(Format(ss42, countn))
            End If
            If s29 > 0 Then
                ss43 = s29 / (1 / jjkcddq)
                ss43 = CDbl(Format(ss43, countn))
            End If
            If s30 > 0 Then
                ss44 = s30 / (1 / jjkcddq)
                ss44 = CDbl(Format(ss44, countn))
            End If
            If s31 > 0 Then
                ss45 = s31 / (1 / jjkcddq)
                ss45 = CDbl(Format(ss45, countn))
            End If
            If s32 > 0 Then
                ss46 = s32 / (1 / jjkcddq)
                ss46 = CDbl(Format(ss46, countn))
            End If
            If s33 > 0 Then
                ss47 = s33 / (1 / jjkcddq)
                ss47 = CDbl(Format(ss47, countn))
            End If
            If s34 > 0 Then
                ss48 = s34 / (1 / jjkcddq)
                ss48 = CDbl(Format(ss48, countn))
            End If
            If s35 > 0 Then
                ss51 = s35 / (1 / jjkcddq)
                ss51 = CDbl(Format(ss51, countn))
            End If
            If s36 > 0 Then
                ss52 = s36 / (1 / jjkcddq)
                ss52 = CDbl(Format(ss52, countn))
            End If

            ' Stores are matched to quantities by position in snumber order: position u takes ss35
            ' + u up to u = 13, then ss51 and ss52. Stores past the sixteenth get no row, and
            ' reordering snumber or the trem columns changes which store shows which quantity.
            strSQL34 = "select * from stores1 order by snumber asc"
            data_adapter34 = New SqlClient.SqlDataAdapter(strSQL34, CSUD)
            data_set34 = New DataSet
            data_adapter34.Fill(data_set34)
            kk34 = data_set34.Tables(0).Rows.Count - 1
            For u As Integer = 0 To kk34
                data_row34 = data_set34.Tables(0).Rows(u)
                y01 = data_row34.Item("sname")
                If u = 0 Then
                    y01 = data_row34.Item("sname")
                    ' The first ListView5 row always shows ss34, even when it is 0, while each
                    ' store row is added only for a nonzero quantity. Every value gets the م2
                    ' suffix.
                    item = ListView5.Items.Add("م الكمية")
                    item.SubItems.Add(ss34 & "م2")
                    If ss35 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss35 & "م2")
                    End If
                ElseIf u = 1 Then
                    If ss36 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss36 & "م2")
                    End If
                ElseIf u = 2 Then
                    If ss37 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss37 & "م2")
                    End If
                ElseIf u = 3 Then
                    If ss38 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss38 & "م2")
                    End If
                ElseIf u = 4 Then
                    If ss39 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss39 & "م2")
                    End If
                ElseIf u = 5 Then
                    If ss40 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss40 & "م2")
                    End If
                ElseIf u = 6 Then
                    If ss41 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss41 & "م2")
                    End If
                ElseIf u = 7 Then
                    If ss42 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss42 & "م2")
                    End If
                ElseIf u = 8 Then
                    If ss43 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss43 & "م2")
                    End If
                ElseIf u = 9 Then
                    If ss44 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss44 & "م2")
                    End If
                ElseIf u = 10 Then
                    If ss45 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss45 & "م2")
                    End If
                ElseIf u = 11 Then
                    If ss46 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss46 & "م2")
                    End If
                ElseIf u = 12 Then
                    If ss47 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss47 & "م2")
                    End If
                ElseIf u = 13 Then
                    If ss48 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss48 & "م2")
                    End If
                ElseIf u = 14 Then
                    If ss51 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss51 & "م2")
                    End If
                ElseIf u = 15 Then
                    If ss52 <> 0 Then
                        item = ListView5.Items.Add(y01)
                        item.SubItems.Add(ss52 & "م2")
                    End If
                End If
            Next
            ' The Catch is empty, so a failed query or a bad cell value ends the method with no
            ' message.
            Exit Sub
        Catch EX As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Has no body, so key presses reaching the form itself are not handled here.
    ''' </summary>
    Private Sub Form130_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    ''' <summary>
    ''' Prepares the form each time it opens. An exception anywhere outside the inner Try shows
    ''' message A4177 and skips the remaining steps, including setting hoo1.
    ''' </summary>
    Private Sub Form130_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ' The lines' options (drarador028) are keyed by the line's row position, so a click on a
            ' column header must not sort the lines.
            For Each c As DataGridViewColumn In DataGridView1.Columns
                c.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            Me.Text = "فاتورة مبيعات " & comp_name
            ' An empty number is taken as 0, meaning no bill to open. It is copied to
            ' now_number_bill and then cleared, so the next opening starts from an empty value
            ' unless something sets it again.
            If number = "" Then
                number = 0
            End If
            now_number_bill = number
            number = ""
            first = 1
            ' With no rows in stores1, the form shows a notice, closes itself, sets stor to 1 and
            ' opens Form62, skipping all the loading below.
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Dim new7 As New Form62
                Me.Close()
                stor = 1
                new7.Show()
                Exit Sub
            End If
            ' These loaders run in this fixed order, before selw and the account fields are
            ' applied.
            lode_comb2()
            Call lod_c5()
            Call cler_datagrid()
            lode_comb19()
            Call lod_c14()
            Call lod_c4()
            Call lod_c12()

            ComboBox1.Text = selw
            ' msg2 is shared state changed between calls: it is 1 for the first three mony_acounts
            ' calls, 3 for d_payment and 2 for selbox, so moving a call changes the msg2 value in
            ' place when it runs.
            msg2 = 1
            Call mony_acounts(m_sel)
            Call mony_acounts(m_sdis_s)
            Call mony_acounts(m_tran_s)
            msg2 = 3
            Call mony_acounts(d_payment)
            msg2 = 2
            Call mony_acounts(selbox)
            Call lode_comb3()
            Call lode_comb()
            Call lode_comb20()
            redo = 0
            ComboBox2.Visible = True
            ' bas21 shows or hides ComboBox7, ComboBox8 and their labels. Other values leave the
            ' designer visibility as it is.
            If bas21 = 0 Then

                ComboBox7.Visible = False
                ComboBox8.Visible = False
                Label125.Visible = False
                Label126.Visible = False
            ElseIf bas21 = 1 Then
                ComboBox7.Visible = True
                ComboBox8.Visible = True
                Label125.Visible = True
                Label126.Visible = True
            End If
            ' bas13 picks the first or second installed input language. Value 1 needs at least two
            ' installed languages; with only one, the index fails and the outer Catch ends the
            ' load.
            If bas13 = 0 Then
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)

            ElseIf bas13 = 1 Then
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)

            End If
            ' Maps smony 0 to 9 to the matching ComboBox6 text; any other value leaves ComboBox6
            ' unchanged.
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
            ' A bill number of 0 runs the ToolStripButton1 handler. A positive number sets the
            ' kind from kindd2, puts the number in ToolStripTextBox1 and runs its Leave handler. A
            ' negative number runs neither.
            If now_number_bill = 0 Then
                Call ToolStripButton1_Click(sender, e)
            ElseIf now_number_bill > 0 Then
                ComboBox5.Text = kindd2
                ToolStripTextBox1.Text = now_number_bill
                Call ToolStripTextBox1_Leave(sender, e)
            End If

            Try
                ' Missing snnb2 or snnb3 values are sent as empty strings. A failure here shows
                ' A3044 but does not stop the load, so hoo1 is still set.
                strsql16 = "select * from drarador014 where taa02= @taa02 and taa05= @taa05 order by taa03"
                data_adapter16 = New SqlClient.SqlDataAdapter(strsql16, CSUD)
                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa02", If(snnb2, ""))
                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                data_set16 = New DataSet
                data_adapter16.Fill(data_set16)
                kk16 = data_set16.Tables(0).Rows.Count - 1
                ' Both r1_n1 and r1_n2 end up holding taa04 of the last row in taa03 order. For
                ' rows with taa04 A then B, u = 0 sets both to A and u = 1 sets both to B. With no
                ' rows, both keep their earlier values.
                For u As Integer = 0 To kk16
                    data_row16 = data_set16.Tables(0).Rows(u)
                    If u = 0 Then
                        r1_n1 = data_row16.Item("taa04")
                        r1_n2 = r1_n1
                    Else
                        r1_n1 = data_row16.Item("taa04")
                        If r1_n1 <> r1_n2 Then
                            r1_n2 = r1_n1
                        End If
                    End If
                Next
            Catch EX As Exception
                MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A3044")
            End Try
            ' hoo1 becomes 1 only when the load reaches its end; the early return for missing
            ' stores and the outer Catch both skip it.
            hoo1 = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4177")
        End Try

    End Sub


    Private Sub TextBox10_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        ' The Down arrow moves focus from TextBox10 into ListView1 so the user can move through
        ' the results with the keyboard.
        If e.KeyCode = Keys.Down Then
            ListView1.Select()
            ListView1.Focus()
        End If
    End Sub

    Private Sub TextBox10_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress
        ' Escape in TextBox10 runs the Button2 handler, passing the key-press arguments as its
        ' EventArgs.
        If e.KeyChar = Chr(Keys.Escape) Then
            Call Button2_Click(sender, e)
        End If
    End Sub
    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Sets every ListView1 item's check to match CheckBox2. Each item change can raise
        ' ListView1's own check events.
        If CheckBox2.Checked = True Then

            For i As Integer = 0 To ListView1.Items.Count - 1
                ListView1.Items.Item(i).Checked = True
            Next
        Else
            For i As Integer = 0 To ListView1.Items.Count - 1
                ListView1.Items.Item(i).Checked = False
            Next
        End If
    End Sub
End Class
