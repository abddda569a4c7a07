' Builds an account statement in DataGridView2 and lets the user open the document behind any row.
' new_acounts reads up to three account filters and a debit/credit/all choice, and loads the rows
' from the strtdate–enddate range of the table named by names. It converts each row's amounts into
' the currency chosen in ComboBox5, keeps a running balance that starts at camount1, and records
' the totals through insert_record. Grid columns 7 and 8 carry each row's kind and number. MouseUp
' copies these into the shared fields mhm2 and mhm1, and double-click or ToolStripMenuItem3 then
' set number and show the form for that kind, so MouseUp must run first for the menu to act on the
' clicked row.
Imports System.Data.SqlClient
Partial Public Class Form96
    Inherits System.Windows.Forms.Form


    Public Sub new_acounts(ByVal names As String, ByVal tname As String)
        Dim S As Integer
        Dim T1 As Integer
        Dim acount4 As String
        Dim acount5 As String
        Dim BK As DataSet
        Dim tc1, t1de, t1ce As Decimal
        Dim tc2 As Decimal
        Try
            BK = New DataSet
            ' tas1 to tas3 are fields rather than locals, and their final values also feed the
            ' query parameters below.
            tas1 = ComboBox2.Text.Trim
            tas2 = ComboBox3.Text.Trim
            tas3 = ComboBox4.Text.Trim

            ' Shifts the non-empty filters to the left so the query only has to handle the
            ' patterns none, 1, 1+2 and 1+2+3. For example "", "A", "B" becomes "A", "B", "". All
            ' eight empty/non-empty combinations end in one of those four patterns.
            If tas1 <> "" And tas2 = "" And tas3 <> "" Then
                tas2 = tas3
                tas3 = ""
            ElseIf tas1 = "" And tas2 <> "" And tas3 <> "" Then
                tas1 = tas2
                tas2 = tas3
                tas3 = ""
            ElseIf tas1 = "" And tas2 <> "" And tas3 = "" Then
                tas1 = tas2
                tas2 = ""
                tas3 = ""
            ElseIf tas1 = "" And tas2 = "" And tas3 <> "" Then
                tas1 = tas3
                tas2 = ""
                tas3 = ""
            End If

            names = Modify_table(names)
            names = Modify_table(names)
            names = Modify_table(names)
            DataGridView2.Rows.Clear()


            ' poo is the index of the last grid row written, so starting at -1 makes the first
            ' Rows.Add land on row 0.
            poo = -1
            If CheckBox2.Checked = True Then
                prev(names)
            Else
                camount1 = 0
            End If

            Dim cmd As String

            ' RadioButton1 keeps rows whose credit is 0, RadioButton2 keeps rows whose debt is 0,
            ' and RadioButton3 keeps both. If none is checked, cmd stays Nothing.
            If tas1 = "" And tas2 = "" And tas3 = "" Then

                If RadioButton1.Checked = True Then
                    cmd = "select * from " + names + " WHERE dedate >= @strtdate and dedate <= @enddate and credit = 0  order by dedate asc, orderz asc, bkind desc "

                ElseIf RadioButton2.Checked = True Then
                    cmd = "select * from " + names + " WHERE dedate >= @strtdate and dedate <= @enddate and debt = 0  order by dedate asc, orderz asc, bkind desc "

                ElseIf RadioButton3.Checked = True Then
                    cmd = "select * from " + names + " WHERE dedate >= @strtdate and dedate <= @enddate order by dedate asc, orderz asc, bkind desc "
                End If

            ElseIf tas1 <> "" And tas2 = "" And tas3 = "" Then

                If RadioButton1.Checked = True Then
                    cmd = "select * from " + names + " WHERE dedate >= @strtdate and dedate <= @enddate and credit = 0 and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "

                ElseIf RadioButton2.Checked = True Then
                    cmd = "select * from " + names + " WHERE dedate >= @strtdate and dedate <= @enddate and debt = 0 and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "

                ElseIf RadioButton3.Checked = True Then
                    cmd = "select * from " + names + " WHERE dedate >= @strtdate and dedate <= @enddate and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "
                End If

            ElseIf tas1 <> "" And tas2 <> "" And tas3 = "" Then

                If RadioButton1.Checked = True Then
                    ' SQL AND binds tighter than OR, so each OR branch repeats the date range and
                    ' the debit/credit condition for its own account. The date-first ordering
                    ' makes the running balance follow the order of the entries.
                    cmd = "select * from " + names + " WHERE dedate >= @strtdate and dedate <= @enddate and credit = 0 and acunt1 = @tas1 or dedate >= @strtdate and dedate <= @enddate and credit = 0 and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "

                ElseIf RadioButton2.Checked = True Then
                    cmd = "select * from " + names + " WHERE dedate >= @strtdate and dedate <= @enddate and debt = 0 and acunt1 = @tas1 or dedate >= @strtdate and dedate <= @enddate and debt = 0 and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "

                ElseIf RadioButton3.Checked = True Then
                    cmd = "select * from " + names + " WHERE dedate >= @strtdate and dedate <= @enddate and acunt1 = @tas1 or dedate >= @strtdate and dedate <= @enddate and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "

                End If

            ElseIf tas1 <> "" And tas2 <> "" And tas3 <> "" Then

                If RadioButton1.Checked = True Then
                    cmd = "select * from " + names + " WHERE dedate >= @strtdate and dedate <= @enddate and credit = 0 and acunt1 = @tas1 or dedate >= @strtdate and dedate <= @enddate and credit = 0 and acunt1 = @tas2 or dedate >= @strtdate and dedate <= @enddate and credit = 0 and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "

                ElseIf RadioButton2.Checked = True Then
                    cmd = "select * from " + names + " WHERE dedate >= @strtdate and dedate <= @enddate and debt = 0 and acunt1 = @tas1 or dedate >= @strtdate and dedate <= @enddate and debt = 0 and acunt1 = @tas2 or dedate >= @strtdate and dedate <= @enddate and debt = 0 and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "

                ElseIf RadioButton3.Checked = True Then
                    cmd = "select * from " + names + " WHERE dedate >= @strtdate and dedate <= @enddate and acunt1 = @tas1 or dedate >= @strtdate and dedate <= @enddate and acunt1 = @tas2 or dedate >= @strtdate and dedate <= @enddate and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "

                End If

            End If
            Using cn As New SqlConnection(CSUD)
                cn.Open()
                ' This adapter builds its own connection from the CSUD string rather than using
                ' cn; Fill opens and closes that connection itself.
                Dim adb As New SqlDataAdapter(cmd, CSUD)
                ' All five parameters are added in every branch. A query that has fewer account
                ' filters simply never refers to @tas2 or @tas3, and If(x, "") turns a Nothing
                ' value into an empty string.
                adb.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
                adb.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
                adb.SelectCommand.Parameters.AddWithValue("@tas1", If(tas1, ""))
                adb.SelectCommand.Parameters.AddWithValue("@tas2", If(tas2, ""))
                adb.SelectCommand.Parameters.AddWithValue("@tas3", If(tas3, ""))
                BK = New DataSet
                adb.Fill(BK)
            End Using
            ' S is the last row index. An empty result returns here, before any grid row or
            ' tbalance record is written.
            S = BK.Tables(0).Rows.Count - 1

            If S < 0 Then
                Return
            End If
            Dim cam As Decimal = camount1
            Dim dtot1 As Decimal
            Dim dtot As Decimal = 0
            Dim ctot As Decimal = 0
            t1de = 0
            t1ce = 0
            For T1 = 0 To S
                data_row = BK.Tables(0).Rows(T1)


                ' acunt4 is compared with the currency chosen in ComboBox5 and with bas42, and
                ' acunt5 is the factor applied to foreign amounts. An empty acunt4 is treated as
                ' bas42 with a factor of 1.
                acount4 = data_row.Item("acunt4")
                acount5 = data_row.Item("acunt5")
                If acount4 = "" Then
                    acount4 = bas42
                    acount5 = 1
                End If

                ' When CheckBox4 is checked, only rows whose currency equals ComboBox5 are shown
                ' and added to the totals.
                If CheckBox4.Checked = False OrElse acount4 = ComboBox5.Text Then


                    ' A bas42 row takes its amounts from debt and credit, and any other currency
                    ' takes them from acunt2 and acunt3, where an empty string counts as 0. The
                    ' two non-bas42 branches read the same columns.
                    If acount4 = ComboBox5.Text And acount4 = bas42 Then

                        t1de = data_row.Item("debt")
                        t1ce = data_row.Item("credit")

                    ElseIf acount4 = ComboBox5.Text And acount4 <> bas42 Then

                        If data_row.Item("acunt2") <> "" Then
                            t1de = data_row.Item("acunt2")
                        Else
                            t1de = 0
                        End If
                        If data_row.Item("acunt3") <> "" Then
                            t1ce = data_row.Item("acunt3")
                        Else
                            t1ce = 0
                        End If
                    ElseIf acount4 <> ComboBox5.Text And acount4 <> bas42 Then

                        If data_row.Item("acunt2") <> "" Then
                            t1de = data_row.Item("acunt2")
                        Else
                            t1de = 0
                        End If
                        If data_row.Item("acunt3") <> "" Then
                            t1ce = data_row.Item("acunt3")
                        Else
                            t1ce = 0
                        End If

                    ElseIf acount4 <> ComboBox5.Text And acount4 = bas42 Then
                        t1de = data_row.Item("debt")
                        t1ce = data_row.Item("credit")

                    End If
                    ' Base-currency amounts shown in another currency are divided by the rate in
                    ' TextBox2, e.g. 150 / 1.5 = 100. A rate that Val reads as 0 counts as 1.
                    If acount4 <> ComboBox5.Text And acount4 = bas42 Then

                        If t1de > 0 Then
                            t1de = t1de / If(Val(TextBox2.Text) = 0, 1, Val(TextBox2.Text))
                        End If
                        If t1ce > 0 Then
                            t1ce = t1ce / If(Val(TextBox2.Text) = 0, 1, Val(TextBox2.Text))
                        End If

                    ElseIf acount4 <> ComboBox5.Text And acount4 <> bas42 Then

                        ' The unconverted amounts are kept so that grid column 6 can show the
                        ' effective rate later.
                        tc1 = t1de
                        tc2 = t1ce

                        ' A foreign amount is multiplied by its factor and divided by the TextBox2
                        ' rate. For example, acunt2 = 200, acunt5 = 3.75 and TextBox2 = 1.5 give
                        ' 200 × 3.75 / 1.5 = 500.
                        If t1de > 0 Then
                            t1de = t1de * acount5 / If(Val(TextBox2.Text) = 0, 1, Val(TextBox2.Text))
                        End If
                        If t1ce > 0 Then
                            t1ce = t1ce * acount5 / If(Val(TextBox2.Text) = 0, 1, Val(TextBox2.Text))
                        End If

                    End If

                    ' The balance grows by debit and falls by credit, so starting from 1000, a row
                    ' with debit 500 and credit 0 shows 1500. dtot and ctot total the converted
                    ' amounts of the rows shown.
                    cam = cam + t1de - t1ce
                    dtot = dtot + t1de
                    ctot = ctot + t1ce

                    ' Formatting with countn and converting back to Decimal rounds the values that
                    ' are shown. tcreddit carries the debit t1de into column 1, and tdebttt
                    ' carries the credit t1ce into column 2.
                    Dim tcreddit As Decimal = Format(t1de, countn)
                    Dim tdebttt As Decimal = Format(t1ce, countn)
                    Dim tmax As Decimal = Format(cam, countn)


                    DataGridView2.Rows.Add()
                    poo = poo + 1

                    DataGridView2(0, poo).Value = data_row.Item("dedate").ToString()

                    ' A zero amount leaves the cell blank rather than showing 0.
                    If tcreddit = 0 Then
                        DataGridView2(1, poo).Value = ""
                    Else
                        DataGridView2(1, poo).Value = CDbl(tcreddit)
                    End If

                    If tdebttt = 0 Then
                        DataGridView2(2, poo).Value = ""
                    Else
                        DataGridView2(2, poo).Value = CDbl(tdebttt)
                    End If

                    ' Column 6 shows the rate. When ComboBox5 is bas42 it shows the stored acunt5,
                    ' a row already in the chosen currency shows 1, and a bas42 row in another
                    ' currency shows the TextBox2 text.
                    If ComboBox5.Text = bas42 Then
                        DataGridView2(6, poo).Value = data_row.Item("acunt5").ToString()
                    ElseIf acount4 = ComboBox5.Text Then
                        DataGridView2(6, poo).Value = 1
                    ElseIf acount4 <> ComboBox5.Text And acount4 = bas42 Then
                        DataGridView2(6, poo).Value = TextBox2.Text.Trim

                    ElseIf acount4 <> ComboBox5.Text And acount4 <> bas42 Then

                        ' A foreign row shown in another currency gets the original amount divided
                        ' by the converted one, e.g. 200 / 500 = 0.4. If both sides are non-zero,
                        ' the credit ratio written second replaces the debit one.
                        If tc1 > 0 Then
                            DataGridView2(6, poo).Value = CDbl((tc1 / t1de).ToString("N4"))
                        End If
                        If tc2 > 0 Then
                            DataGridView2(6, poo).Value = CDbl((tc2 / t1ce).ToString("N4"))
                        End If
                    Else
                        DataGridView2(6, poo).Value = data_row.Item("acunt5").ToString()

                    End If

                    DataGridView2(3, poo).Value = data_row.Item("declaration").ToString()
                    ' Column 5 holds the stored acunt4, so a row that had an empty currency shows
                    ' blank there even though it was treated as bas42. Columns 7 and 8 are read
                    ' back by the MouseUp handler.
                    DataGridView2(4, poo).Value = tmax
                    DataGridView2(5, poo).Value = data_row.Item("acunt4").ToString()
                    DataGridView2(7, poo).Value = data_row.Item("bkind").ToString().Trim
                    DataGridView2(8, poo).Value = data_row.Item("bnumber").ToString().Trim

                End If
15:
            Next
            ' The totals go to tbalance along with the absolute net, so whether the net is debit
            ' or credit is not carried in that value.
            dtot1 = dtot - ctot
            insert_record("tbalance", dtot.ToString, ctot.ToString, Math.Abs(dtot1).ToString, " ", strtdate, enddate, TextBox1.Text.Trim, cdat, camount)
        Catch ex As Exception
            ' An error partway through leaves the grid partly filled and skips the tbalance
            ' record.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1476")
        End Try
    End Sub

    ''' <summary>
    ''' Double-click opens the same document the menu item would, using the mhm2 and mhm1 captured
    ''' by the MouseUp that comes before it.
    ''' </summary>
    Private Sub DataGridView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseDoubleClick

        ToolStripMenuItem3_Click(sender, e)

    End Sub

    Private Sub DataGridView2_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseUp
        Try
            If DataGridView2.Rows.Count < -1 Then
                Return
            End If
            Dim kkk As Integer
            ' With no current cell or row, such as on an empty grid, the property access raises
            ' and the handler returns. mhm2 and mhm1 then keep the values from the previous click.
            Try
                Dim kks As Integer = Me.DataGridView2.CurrentCell.ColumnIndex
                kkk = Me.DataGridView2.CurrentRow.Index.ToString
            Catch ex As Exception
                Return
            End Try

            Try
                ' Column 7 gives the row kind and column 8 the document number, read through Val.
                ' A cell whose value is Nothing raises on ToString, which also returns early.
                mhm2 = DataGridView2.Item(7, kkk).Value.ToString
                mhm1 = Val(DataGridView2.Item(8, kkk).Value.ToString)
            Catch ex As Exception
                Return
            End Try
            ' The menu caption is the fixed word alone when the row has no kind, and otherwise
            ' that word followed by the kind and the number.
            If mhm2 = "" Then
                ToolStripMenuItem3.Text = "إظهار"
            Else
                ToolStripMenuItem3.Text = "إظهار " & mhm2 & " " & mhm1
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2592")
        End Try

    End Sub

    ''' <summary>
    ''' Each recognised kind in mhm2 copies mhm1 into the shared number and shows a new instance of
    ''' its form. Any kind not listed does nothing.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click

        Try

            If mhm2 = "" Then
                Return
            End If
            If mhm2 = "دفع" Then
                ' An aml of 1 or 0 opens the same form, and any other value opens none.
                If aml = 1 Then
                    Dim mnf1 As New Form6
                    number = mhm1
                    mnf1.Show()
                ElseIf aml = 0 Then
                    Dim mnf1 As New Form6
                    number = mhm1
                    mnf1.Show()
                End If
            ElseIf mhm2 = "قبض" Then
                If aml = 1 Then
                    number = mhm1
                    Dim mny As New Form8
                    mny.Show()
                ElseIf aml = 0 Then
                    number = mhm1
                    Dim mny As New Form8
                    mny.Show()
                End If


            ElseIf mhm2 = "قبض قسط" Then

                number = mhm1
                Dim mny1 As New Form90
                mny1.Show()
            ElseIf mhm2 = "قيد" Then
                number = mhm1
                Dim mny1 As New Form120
                mny1.Show()
            ElseIf mhm2 = "يومية" Then
                number = mhm1
                Dim mny1 As New Form9
                mny1.Show()
            ElseIf mhm2 = "ميزانية" Then
                number = mhm1
                Dim mny1 As New Form14
                mny1.Show()

            ElseIf mhm2 = "افتتاحي" Then
                number = mhm1
                Dim mny1 As New Form20
                mny1.Show()
            ElseIf mhm2 = "أول مدة" Then
                number = mhm1
                Dim mny1 As New Form80
                mny1.Show()
            ElseIf mhm2 = "شراء آجل" Or mhm2 = "شراء نقدي" Then
                number = mhm1
                Dim dfg6 As New Form115
                ' When ubuys is "0", a message is shown and the form is disposed without being
                ' shown, even though number has already been set.
                If ubuys = "0" Then
                    MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    dfg6.Dispose()
                Else
                    dfg6.Show()
                End If
            ElseIf mhm2 = "مبيع آجل" Or mhm2 = "مبيع نقدي" Or mhm2 = "مبيع بطاقة" Then

                ' kindd1 chooses which of the two forms opens for these kinds, and any value other
                ' than 0 or 1 opens none.
                If kindd1 = 0 Then
                    number = mhm1
                    Dim dfg6 As New Form103
                    dfg6.Show()
                ElseIf kindd1 = 1 Then
                    number = mhm1
                    Dim dfg6 As New Form130
                    dfg6.Show()
                End If


            ElseIf mhm2 = "فاتورة تصنيع" Then
                number = mhm1
                Dim dfg6 As New Form74
                dfg6.Show()
            ElseIf mhm2 = "مرتجع شراء آجل" Then
                ' The credit and cash returns on each side share one form, Form241 here and
                ' Form176 below.
                number = mhm1
                Dim dfg6 As New Form241
                dfg6.Show()
            ElseIf mhm2 = "مرتجع مبيع آجل" Then
                number = mhm1
                Dim dfg6 As New Form176
                dfg6.Show()
            ElseIf mhm2 = "مرتجع شراء نقدي" Then
                number = mhm1
                Dim dfg6 As New Form241
                dfg6.Show()
            ElseIf mhm2 = "مرتجع مبيع نقدي" Then
                number = mhm1
                Dim dfg6 As New Form176
                dfg6.Show()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2238")
        End Try
    End Sub


End Class
