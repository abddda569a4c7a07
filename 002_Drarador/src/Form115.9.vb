' Validates and saves or updates the invoice entered on this form, and checks each line's stock
' balance against per-item limits. Process4_Exited is the main path, and ToolStripButton2 also
' runs it: it checks the demo state, the cost center, the grid rows, the supplier account and the
' credit limits, then calls Sa for a new invoice (add_fa = 0) or Upd for an edit (add_fa = 1).
' Before saving a new invoice it calls Mat_limit once per grid row, which adds a ListView3 row and
' sets the shared amok flag for each item outside its limits. Get_number derives the next bnumber
' for a given table. Fields declared outside these methods, such as clos1, tajahl and prossss1,
' carry state between the steps.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports AForge.Video
Imports AForge.Video.DirectShow
Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' t1 is the item code, t2 the quantity, t3 the unit it is given in and t4 the cutoff date.
    ''' Rows are added to ListView3 only when t5 = 1. Any exception, such as a non-numeric t2 in
    ''' CDbl, is shown in a message box and ends only this call, so a caller looping over rows goes
    ''' on with the next one.
    ''' </summary>
    Public Sub Mat_limit(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As Integer)
        Try

            Dim ds As New DataSet
            Dim st As String
            Dim tm As String
            Dim a1, a2, a3 As String
            Dim sa, ssa, ss, sss, sl1, sl2, sl3, dq As Decimal
            Dim ii As Int32
            Dim sa11, ssa22, sa33, al22 As Decimal

            ' The code may match the main number or either of the two alternate code columns, and
            ' the same parameter is bound to all three.
            st = "select * from treetable1 where mnumber = @t1 or " & "trem10 = @t1 or trem11 = @t1"

            Dim dat_adp As New SqlDataAdapter(st, CSUD) ' تعريف اداة الجلب من الداتا بيس
            dat_adp.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            ds = New DataSet
            dat_adp.Fill(ds) ' ينفذ جلب البيانات
            ii = ds.Tables(0).Rows.Count - 1 'عدد الاسطر بالجدول
            ' Only a single match is used. With no row (ii = -1) or several rows (ii >= 1) the
            ' check is skipped. ul and ll are declared outside this method, so they keep these
            ' values after the call.
            If ii = 0 Then

                Dim dr5 As DataRow = ds.Tables(0).Rows(ii)
                ul = dr5.Item("ulimit")
                ll = dr5.Item("llimit")
                sl2 = dr5.Item("sub1")
                sl3 = dr5.Item("sub2")
                a1 = dr5.Item("unite1")
                a2 = dr5.Item("unite2")
                a3 = dr5.Item("unite3")
                tm = dr5.Item("mname")

            Else
                Exit Sub

            End If
            ' An item with both limits at zero has nothing to check in reporting mode.
            If (ul = 0 And ll = 0) And t5 = 1 Then
                Exit Sub
            End If
            ' dq is the quantity in the first unit, so unit2 and unit3 quantities are multiplied
            ' by sub1 and sub2. For example, 3 of unit2 with sub1 = 12 gives dq = 36. A t3
            ' matching none of the units leaves dq at 0.
            If t3 = a1 Then
                dq = CDbl(t2) * 1
            ElseIf t3 = a2 Then
                dq = CDbl(t2) * sl2
            ElseIf t3 = a3 Then
                dq = CDbl(t2) * sl3
            End If

            Dim t As String = Get_t(t1, 1)


            ' The table name comes from Get_t for this item and is joined into the SQL text, while
            ' only the date is a parameter. Each row up to and including t4 adds to the a_in and
            ' a_out totals.
            st = "select * from " & t & " where bdate <= @bdate"
            Dim dat_adp4 As New SqlDataAdapter(st, CSUD) ' تعريف اداة الجلب من الداتا بيس
            dat_adp4.SelectCommand.Parameters.AddWithValue("@bdate", If(t4, ""))
            ds = New DataSet
            dat_adp4.Fill(ds) ' ينفذ جلب البيانات
            ii = ds.Tables(0).Rows.Count - 1 'عدد الاسطر بالجدول
            sa = 0
            ssa = 0
            If ii >= 0 Then
                For i = 0 To ii
                    Dim dr1 As DataRow = ds.Tables(0).Rows(i)
                    sa = sa + dr1.Item("a_in")
                    ssa = ssa + dr1.Item("a_out")
                Next
                ' ss is total in minus total out, and sss is the balance left after this line's
                ' quantity. For example, in 50, out 20 and dq 36 give ss = 30 and sss = -6. With
                ' no rows, ss is 0 and sss is -dq.
                ss = sa - ssa
                sss = ss - dq
            Else
                ss = 0
                sss = ss - dq

            End If

            ' Formatting with countn and parsing back rounds the values to that format before they
            ' are compared.
            ss = CDbl(ss.ToString(countn))
            sss = CDbl(sss.ToString(countn))

            ' With ul = 10 and ll = 100, sss = 5 gives qq = -5 and sss = 120 gives qq = 20, and
            ' both set amok. sss = 50 falls between them, so the method returns without adding a
            ' row.
            If t5 = 1 Then
                If sss <= ul Then
                    qq = sss - ul
                    amok = 1
                ElseIf sss >= ll Then
                    qq = sss - ll
                    amok = 1
                End If
                If sss > ul And sss < ll Then
                    Exit Sub
                End If
                ' The limits are rounded only after the comparison, for display.
                ul = CDbl(ul.ToString(countn))
                ll = CDbl(ll.ToString(countn))


                ' Balance, remaining quantity, limits and excess are multiplied by the factor of
                ' the unit the line was entered in, the same factor used for dq. When t3 matches
                ' none of the units, these stay at 0.
                If t3 = a1 Then
                    sl1 = ss * 1
                    sa11 = sss * 1
                    ssa22 = ul * 1
                    sa33 = ll * 1
                    al22 = qq * 1

                ElseIf t3 = a2 Then

                    sl1 = ss * sl2
                    sa11 = sss * sl2
                    ssa22 = ul * sl2
                    sa33 = ll * sl2
                    al22 = qq * sl2
                ElseIf t3 = a3 Then
                    sl1 = ss * sl3
                    sa11 = sss * sl3
                    ssa22 = ul * sl3
                    sa33 = ll * sl3
                    al22 = qq * sl3
                End If
                ' The report row holds, in order: code, name, balance, entered quantity,
                ' remaining, ul, ll, excess and unit.
                item = ListView3.Items.Add(t1)
                item.SubItems.Add(tm)
                item.SubItems.Add(sl1)
                item.SubItems.Add(t2)
                item.SubItems.Add(sa11)
                item.SubItems.Add(ssa22)
                item.SubItems.Add(sa33)
                item.SubItems.Add(al22)
                item.SubItems.Add(t3)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1180")
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Sets new_number to one past the highest bnumber in table_name, for example 57 after 56. An
    ''' empty table starts at bas781 when its numeric value is positive, otherwise at 1. On an error
    ''' only a message is shown, and new_number keeps its earlier value.
    ''' </summary>
    Private Sub Get_number(ByVal table_name As String)
        Try


            Dim ds1 As New DataSet
            Dim sp1 As String
            Dim ii As Integer
            sp1 = "select top 1 * from " & table_name & " order by bnumber DESC"
            Dim dat_adp As New SqlDataAdapter(sp1, CSUD) ' تعريف اداة الجلب من الداتا بيس
            ds1 = New DataSet
            dat_adp.Fill(ds1) ' ينفذ جلب البيانات
            ii = ds1.Tables(0).Rows.Count - 1 'عدد الاسطر بالجدول

            If ii < 0 Then
                If Val(bas781) <= 0 Then
                    new_number = "1"
                Else
                    new_number = Val(bas781)
                End If
            ElseIf ii >= 0 Then
                data_row = ds1.Tables(0).Rows(ii)
                new_number = data_row.Item("bnumber") + 1
            Else
                new_number = 1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1120")
            Exit Sub
        End Try
    End Sub
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

        ' The button runs the same save routine as the Process4.Exited event.
        Process4_Exited(sender, e)
    End Sub
    Private Sub Process4_Exited(ByVal sender As Object, ByVal e As EventArgs) Handles Process4.Exited
        ' prossss1 stays 1 while the save runs. The Finally block resets it and the progress bar
        ' on every exit, including each Exit Sub inside the Try.
        prossss1 = 1
        Try


            ' In demo mode c_dem decides. If tajw = "d", GroupBox23 is shown and the save and
            ' related commands are disabled, so nothing is saved.
            If demo1 = 1 Then
                c_dem("bill")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    ToolStripMenuItem14.Enabled = False
                    ToolStripMenuItem22.Enabled = False
                    Exit Sub
                End If
            End If
            ' An empty TextBox8 is set to 0 so that later code reading it gets a number.
            If TextBox8.Text.Trim = "" Then
                TextBox8.Text = 0
            End If

            ' Commits the cell being edited so the grid values read below include it.
            DataGridView1.EndEdit()
            ' A matching cost center row with mklfa8 = 0 blocks the save, and the message asks for
            ' a sub cost center instead of a main one.
            strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If
            Call Mklfa()

            ' bas379 puts the cost center on the debit side (1 or blank), the credit side (2), or
            ' both (3). Any other value leaves d_mklfa and c_mklfa as they were.
            If bas379 = "1" Or bas379 = "" Then
                d_mklfa = ComboBox19.Text.Trim
                c_mklfa = ""
            ElseIf bas379 = "2" Then
                d_mklfa = ""
                c_mklfa = ComboBox19.Text.Trim
            ElseIf bas379 = "3" Then
                d_mklfa = ComboBox19.Text.Trim
                c_mklfa = ComboBox19.Text.Trim
            End If
            Call Refdata()

            ' The date is formatted as yyyy/MM/dd on the Gregorian calendar. The hour and minute
            ' go through For_time, whose result is read from Tdatet.
            datese = Format(DateTimePicker1.Value, "yyyy/MM/dd") ' التقويم الميلادي
            m400 = DateTimePicker2.Value.Minute
            h400 = DateTimePicker2.Value.Hour
            Call For_time(h400, m400)
            tt_time = Tdatet

            Call Lap_datagridveiw1()
            ' cr11 is the last grid row index used by the limit loop, and a negative value stops
            ' the save.
            If cr11 < 0 Then
                Exit Sub
            End If

            ' A deferred-payment (آجل) invoice needs a supplier name. Any name given must match a
            ' treetable account with cchek = 1, or the user must answer Yes to go on.
            If TextBox2.Text = "" And ComboBox1.Text = "آجل" Then
                If MessageBox.Show("! يرجى ادخال اسم مورد لهذه الفاتورة ", "تنبيه", MessageBoxButtons.OK) = DialogResult.OK Then
                    TextBox2.Focus()
                    Exit Sub
                End If
            Else
                If TextBox2.Text <> "" Then
                    strSQL1 = "select * from treetable where acom = @acom and cchek = 1 order by aname asc"
                    data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 < 0 Then
                        If MessageBox.Show("الرجاء التحقق من اسم حساب المورد؟", "تنبيه", MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                            TextBox2.Select()
                            TextBox2.Focus()
                            TextBox2.SelectAll()
                            clos1 = 1
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' The limit check runs only for a new invoice with up_alll = 1, tajahl = 0 and
            ' bnumber_show = 1. amok is reset first, and any row that Mat_limit reports sets it.
            ' The report list is then shown and the save stops with clos1 = 1.
            If up_alll = 1 Then
                If tajahl = 0 And bnumber_show = 1 Then
                    ListView3.Items.Clear()
                    amok = 0
                    If add_fa = 0 Then
                        For ty = 0 To cr11
                            Call Mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value), DataGridView1.Rows(ty).Cells("Column4").Value, datese, 1)
                        Next
                    End If
                    If amok = 1 Then
                        GroupBox22.Visible = True
                        ListView2.Visible = False
                        ListView3.Visible = True
                        ListView3.BringToFront()
                        GroupBox22.BringToFront()
                        clos1 = 1
                        Exit Sub
                    End If
                End If
            End If

            If TextBox2.Text <> "" Then
                Call creditt("treetable", TextBox2.Text.Trim)
            End If
            ' depdt and cepdt are compared after creditt runs for the supplier. For example, depdt
            ' = 1000 with TextBox17 = 400 and Label29 = 700 gives 1100 >= 1000, so the user is
            ' asked before going on, and cancelling stops the save.
            If depdt > 0 Then
                If Val(TextBox17.Text) + Val(Label29.Text) >= depdt Then
                    If MessageBox.Show("لقد تجاوزت الاعتماد  " & depdt & "  المخصص لهذا المورد هل تريد التجاهل والمتابعة", "تنبيه", MessageBoxButtons.OKCancel,
            MessageBoxIcon.Information, MessageBoxDefaultButton.Button1,
            MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                        Exit Sub
                    End If

                End If
            End If

            ' The second limit uses the difference Label29 minus TextBox17 instead of the sum.
            If cepdt > 0 Then
                If Val(Label29.Text) - Val(TextBox17.Text) >= cepdt Then
                    If MessageBox.Show("لقد تجاوزت الاعتماد  " & cepdt & "  المخصص لهذا المورد هل تريد التجاهل والمتابعة", "تنبيه", MessageBoxButtons.OKCancel,
            MessageBoxIcon.Information, MessageBoxDefaultButton.Button1,
            MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                        Exit Sub
                    End If
                End If

            End If

            ' For a new invoice, confirmation is asked only when tajahl = 0 and bas10 = 1. Sa then
            ' saves, and when bas9 = "1" ToolStripButton4's handler runs before
            ' ToolStripButton1's.
            If add_fa = 0 Then
                If tajahl = 0 And bas10 = 1 Then
                    If MessageBox.Show("هل تريد حفظ الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel,
            MessageBoxIcon.Information, MessageBoxDefaultButton.Button1,
            MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                        Exit Sub
                    End If

                End If

                Call Sa()
                prossss1 = 0
                If bas9 = "1" Then
                    ToolStripButton4_Click(sender, e)
                End If
                Call ToolStripButton1_Click(sender, e)
                If bas10 = 1 Then
                    ProgressBar1.Value = 100
                    MsgBox("تمت عملية الحفظ بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                End If

            ElseIf add_fa = 1 Then


                    ' Editing needs ubuyu = 1. After Upd, tajahl and dkyf are reset and the form
                    ' reloads through ToolStripTextBox1_Leave and Process6_Exited.
                    If ubuyu = 1 Then
                        If up_alll = 1 Then
                            If tajahl = 0 And bas10 = 1 Then
                                If MessageBox.Show("هل تريد تعديل هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel,
                MessageBoxIcon.Information, MessageBoxDefaultButton.Button1,
                MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                                    Exit Sub
                                End If
                            End If
                        End If
                        Call Upd()
                        tajahl = 0
                        dkyf = 0
                        If up_alll = 1 Then
                            If bas10 = 1 Then
                                ProgressBar1.Value = 100
                                MsgBox("تمت عملية التعديل بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                            End If
                        End If
                        If up_alll = 1 Then
                            If bas9 = "1" Then
                                ToolStripButton4_Click(sender, e)
                            End If
                        End If
                        Call ToolStripTextBox1_Leave(sender, e)

                        Process6_Exited(sender, e)
                    Else
                        MsgBox("عذراً لاتملك صلاحية تعديل هذه الفاتورة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")

                        Exit Sub
                    End If
                End If
            ' Only a completed pass reaches here and clears clos1. The earlier exits leave clos1
            ' at 1 or at whatever it held before.
            tajahl = 0
            ProgressBar1.Value = 0
            Application.DoEvents()
            clos1 = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1142")
            Exit Sub


        Finally
            prossss1 = 0
            ProgressBar1.Value = 0
        End Try
    End Sub
End Class
