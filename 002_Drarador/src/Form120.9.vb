' Loads bond1 rows that share a bnumber into the form's header controls and DataGridView1, and
' adds mklfa entries when needed. The toolbar handlers and the Enter key in TextBox8 each work out
' a target bnumber, pass it to lode_b, and then call Process1_Exited. Before each lode_b call, the
' toolbar handlers set btm so that lode_b knows which way to search when the requested row belongs
' to another user. lode_b, mklfa and chikk1 share class-level adapters, datasets and counters, so
' each query overwrites the previous one's results. mklfa writes its new row through
' insert_record101 and then rebuilds ComboBox19.
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class Form120
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by TextBox8_KeyPress and lode_b; each new lookup replaces the adapter, row, count and
    ''' SQL text left by the last one.
    ''' </summary>
    Dim data_adapter24 As SqlDataAdapter
    Dim data_row24 As DataRow
    Dim kk24 As Integer
    Dim strSQL24 As String


    Dim date_print As String
    ''' <summary>
    ''' Direction flag read by lode_b: 1 means search lower numbers, 2 means search higher ones;
    ''' TextBox8_KeyPress leaves it at whatever value the last toolbar button set.
    ''' </summary>
    Dim btm As Integer
    ''' <summary>
    ''' c_dec1 holds the loaded declaration; c_dec3 and c_dec4 collect its trailing digits in
    ''' lode_b, and none of the three is cleared between loads.
    ''' </summary>
    Dim c_dec1, c_dec2, c_dec3, c_dec4 As String
    ''' <summary>
    ''' Adds t1 as a new mklfa entry unless it is blank or an active row (mklfa8 = 1) with that
    ''' mklfa2 already exists, then refills ComboBox19.
    ''' </summary>
    Sub mklfa(ByVal t1 As String)
        Try
            Dim taa1, taa2, taa4, taa3 As String

            taa1 = t1
            If taa1 = "" Then
                Exit Sub
            End If
            strSQL20 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa2", taa1)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 >= 0 Then
                Exit Sub
            End If

            ' The next id is taken from the row that comes last in mklfa4 order among mklfa3 = '1'
            ' rows, plus one; with no such rows it is 1.
            strSQL1 = "select * from mklfa where mklfa3 ='1' order by mklfa4"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' taa2 is a String, so the sum is stored as text and the comparisons below convert
                ' it back to a number.
                taa2 = data_row1("mklfa1") + 1
            Else
                taa2 = 1
            End If

            ' Pads the id to three digits: 8 gives "008", 45 gives "045", and 123 stays "123".
            If taa2 <= 9 Then
                taa4 = "00" & taa2
            ElseIf taa2 <= 99 Then
                taa4 = "0" & taa2
            ElseIf taa2 <= 999 Then
                taa4 = taa2
            End If
            taa3 = 0

            ' The insert fills all 20 columns in order; the fourth-from-first text repeats the id
            ' followed by the name twice, e.g. "8 X X".
            insert_record101("mklfa", taa2, taa1, 1, taa4, taa3, "", "1", "1", "", "", "", taa2 & " " & taa1 & " " & taa1, "", "", "", "", "", "", "", "")

            ' ComboBox19 is refilled even if the insert failed, because insert_record101 reports
            ' its own errors and then returns normally.
            strSQL20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            ComboBox19.Items.Clear()

            Dim i As Integer
            For i = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                ComboBox19.Items.Add(data_row20("mklfa2"))
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1219")
        End Try
    End Sub
    Sub insert_record101(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String = "insert into " & table_name & " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20)"
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        ' t1 and t3 are turned into text so that all values can go through the same parameter
        ' loop.
        Dim values() As String = {CStr(t1), t2, CStr(t3), t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
        For p As Integer = 0 To values.Length - 1
            ' Appending "" turns a Nothing argument into an empty string, so no parameter gets a
            ' null value.
            cmd.Parameters.AddWithValue("@p" & (p + 1), values(p) & "")
        Next

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1220")
        Finally
            ' The connection opened above is closed in Finally, whether the insert succeeded or
            ' not.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' On Enter with a non-blank TextBox8, finds the bond1 row whose bon20 matches and opens the
    ''' voucher it belongs to.
    ''' </summary>
    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        Try
            If e.KeyChar = Chr(13) Then
                If TextBox8.Text.Trim = "" Then
                    Exit Sub
                End If
                Dim t1 As String
                t1 = TextBox8.Text.Trim
                strSQL24 = "select * from bond1 where bon20 = @bon20 "
                data_adapter24 = New SqlDataAdapter(strSQL24, CSUD)
                data_adapter24.SelectCommand.Parameters.AddWithValue("@bon20", t1)
                data_set24 = New DataSet
                data_adapter24.Fill(data_set24)
                kk24 = data_set24.Tables(0).Rows.Count - 1
                If kk24 >= 0 Then
                    ' If several rows match, the last one returned supplies the bnumber.
                    data_row24 = data_set24.Tables(0).Rows(kk24)
                    Dim bnumber2 As Integer
                    bnumber2 = data_row24.Item("bnumber")
                    lode_b(bnumber2)
                    Process1_Exited(sender, e)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5505")
        End Try
    End Sub

    ''' <summary>
    ''' Goes to voucher 1, searching lower numbers (btm = 1) if that voucher belongs to another
    ''' user.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        btm = 1
        lode_b(1)
        Process1_Exited(sender, e)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        btm = 1
        ' Val gives 0 for non-numeric text, so "1" or unreadable text becomes 0 or -1 here, and
        ' lode_b rejects both.
        lode_b(Val(ToolStripTextBox1.Text.Trim) - 1)
        Process1_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Next voucher: the last row in bnumber order gives the highest number, and the form only
    ''' moves if current + 1 does not pass it. For example, at 12 with a highest of 15 it loads 13;
    ''' at 15 it does nothing.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Dim bnumber1 As Integer
        Try
            btm = 2
            strSQL4 = "select * from bond1 order by bnumber"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ' With an empty table bnumber1 stays 0, so the check below never passes.
                bnumber1 = Val(data_row4.Item("bnumber"))
            End If
            If bnumber1 >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
                lode_b(Val(ToolStripTextBox1.Text.Trim) + 1)
                Process1_Exited(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1227")
        End Try
    End Sub

    ''' <summary>
    ''' Last voucher: loads the highest bnumber; with an empty table that is 0, and lode_b exits
    ''' without doing anything.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim bnumber1 As Integer
        Try
            btm = 2
            strSQL4 = "select * from bond1 order by bnumber"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                bnumber1 = Val(data_row4.Item("bnumber"))
            End If
            lode_b(bnumber1)
            Process1_Exited(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1228")
        End Try
    End Sub

    ''' <summary>
    ''' Shows voucher t1. If rows exist, the header comes from the last row and each row becomes one
    ''' grid line; if none exist, the form is reset so voucher t1 can be entered as a new one.
    ''' Numbers below 1 are ignored.
    ''' </summary>
    Sub lode_b(ByVal t1 As Integer)
        Try
            If t1 < 1 Then
                Exit Sub
            End If
            lode_comb3()
            lode_comb19()
            ' The combos are reloaded and the grid is cleared before any row is read, so they are
            ' refreshed even when the redirect below ends early.
            cler_datagrid()
            hlaa = "u"
            strSQL24 = "select * from bond1 where bnumber = @bnumber "
            data_adapter24 = New SqlDataAdapter(strSQL24, CSUD)
            data_adapter24.SelectCommand.Parameters.AddWithValue("@bnumber", CStr(t1))
            data_set24 = New DataSet
            data_adapter24.Fill(data_set24)
            kk24 = data_set24.Tables(0).Rows.Count - 1
            If kk24 >= 0 Then
                data_row24 = data_set24.Tables(0).Rows(kk24)

                ' When ucda is 1, a voucher owned by another user is not shown. Instead the user's
                ' own vouchers below (btm = 1) or above (btm = 2) the requested number are read,
                ' ordered so the last row returned is the nearest one, and that voucher's lines are
                ' loaded. With no such voucher the requested number stays in the box and nothing
                ' else is loaded.
                If ucda = 1 And user_name <> data_row24.Item("bname") Then
                    If btm = 1 Then
                        strSQL24 = "select * from bond1 where bname = @bname and bnumber < @bnumber order by bnumber "
                    ElseIf btm = 2 Then
                        strSQL24 = "select * from bond1 where bname = @bname and bnumber > @bnumber order by bnumber desc "
                    End If
                    data_adapter24 = New SqlDataAdapter(strSQL24, CSUD)
                    data_adapter24.SelectCommand.Parameters.AddWithValue("@bname", user_name & "")
                    data_adapter24.SelectCommand.Parameters.AddWithValue("@bnumber", CStr(t1))
                    data_set24 = New DataSet
                    data_adapter24.Fill(data_set24)
                    kk24 = data_set24.Tables(0).Rows.Count - 1
                    If kk24 >= 0 Then
                        data_row24 = data_set24.Tables(0).Rows(kk24)
                        strSQL24 = "select * from bond1 where bnumber = @bnumber "
                        data_adapter24 = New SqlDataAdapter(strSQL24, CSUD)
                        data_adapter24.SelectCommand.Parameters.AddWithValue("@bnumber", CStr(data_row24.Item("bnumber")))
                        data_set24 = New DataSet
                        data_adapter24.Fill(data_set24)
                        kk24 = data_set24.Tables(0).Rows.Count - 1
                        data_row24 = data_set24.Tables(0).Rows(kk24)
                    Else
                        MsgBox("عذراً لا يوجد سندات خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ToolStripTextBox1.Text = t1
                        Exit Sub
                    End If
                End If
                ' After a redirect, the box shows the number that was actually loaded, not the one
                ' requested.
                ToolStripTextBox1.Text = data_row24.Item("bnumber")
                ' old_num and old_orderz keep the loaded voucher's values; the new-voucher branch
                ' sets both to 0.
                old_num = data_row24.Item("bnumber")
                old_orderz = data_row24.Item("orderz")
                ToolStripLabel3.Text = data_row24.Item("bname")
                ToolStripLabel8.Text = data_row24("bon15")
                Label30.Text = chikk1(data_row24("bnumber"))


                ToolStripLabel5.Visible = False
                ToolStripLabel4.Visible = False
                TextBox1.Text = data_row24.Item("bnote")
                Dim myddtt1 As String = data_row24.Item("dedate").ToString
                DateTimePicker1.Value = myddtt1
                date_print = data_row24.Item("dedate")
                c_dec1 = data_row24.Item("declaration")
                DomainUpDown1.Text = data_row24.Item("brank")
                ComboBox3.Text = data_row24.Item("bal1")
                TextBox6.Text = data_row24.Item("bal2")
                ComboBox19.Text = data_row24.Item("bon1")
                ComboBox29.Text = data_row24.Item("bon9")
                ToolStripComboBox2.Text = data_row24("bon13")
                ToolStripComboBox4.Text = data_row24("bon14")
                TextBox8.Text = data_row24.Item("bon20")
                RichTextBox1.Text = data_row24.Item("bon26")
                If data_row24.Item("bon27") = "draft" Then
                    ToolStripLabel9.Visible = True
                Else
                    ToolStripLabel9.Visible = False
                End If

                bon_2 = Val(data_row24.Item("bon2"))
                ' Walks the declaration from its last character backward, adding each digit to
                ' c_dec3 in the order found, and at the first non-digit copies c_dec3 to c_dec4.
                ' This only happens for bon2 = 2 and a non-empty declaration.
                If c_dec1 <> "" And bon_2 = "2" Then
                    Dim i, j As Integer
                    For j = 0 To c_dec1.Length - 1
                        i = c_dec1.Length - j - 1

                        c_dec2 = c_dec1.Substring(i, 1)
                        If c_dec2 = "0" Or c_dec2 = "1" Or c_dec2 = "2" Or c_dec2 = "3" Or c_dec2 = "4" Or c_dec2 = "5" Or c_dec2 = "6" Or c_dec2 = "7" Or c_dec2 = "8" Or c_dec2 = "9" Then
                            c_dec3 = c_dec3 + c_dec2
                        Else
                            c_dec4 = c_dec3
                            Exit For
                        End If
                    Next
                    c_dec4 = c_dec4
                End If


                Dim i1 As Integer
                ' One grid row per bond1 row, with 17 columns. DataGridView1 must already have at
                ' least kk24 + 1 rows, otherwise Rows(i1) throws and the catch shows A5635.
                For i1 = 0 To kk24
                    With DataGridView1
                        .Rows(i1).Cells(0).Value = data_set24.Tables(0).Rows(i1).Item("debt")
                        .Rows(i1).Cells(1).Value = data_set24.Tables(0).Rows(i1).Item("credit")
                        .Rows(i1).Cells(2).Value = data_set24.Tables(0).Rows(i1).Item("bon11")
                        .Rows(i1).Cells(3).Value = data_set24.Tables(0).Rows(i1).Item("bon10")
                        .Rows(i1).Cells(4).Value = data_set24.Tables(0).Rows(i1).Item("bon8")
                        .Rows(i1).Cells(5).Value = data_set24.Tables(0).Rows(i1).Item("acount")
                        .Rows(i1).Cells(6).Value = data_set24.Tables(0).Rows(i1).Item("bon19")
                        .Rows(i1).Cells(7).Value = data_set24.Tables(0).Rows(i1).Item("bon21")
                        .Rows(i1).Cells(8).Value = data_set24.Tables(0).Rows(i1).Item("bon17")
                        .Rows(i1).Cells(9).Value = data_set24.Tables(0).Rows(i1).Item("bon22")
                        .Rows(i1).Cells(10).Value = data_set24.Tables(0).Rows(i1).Item("bon23")
                        .Rows(i1).Cells(11).Value = data_set24.Tables(0).Rows(i1).Item("declaration")
                        .Rows(i1).Cells(12).Value = data_set24.Tables(0).Rows(i1).Item("bon1")
                        .Rows(i1).Cells(13).Value = data_set24.Tables(0).Rows(i1).Item("bon9")
                        .Rows(i1).Cells(14).Value = data_set24.Tables(0).Rows(i1).Item("bon16")
                        .Rows(i1).Cells(15).Value = data_set24.Tables(0).Rows(i1).Item("bon18")
                        .Rows(i1).Cells(16).Value = data_set24.Tables(0).Rows(i1).Item("bon7")
                    End With
                Next
                ' The rows have been copied into the grid, so the dataset is emptied.
                data_set24.Reset()

                ToolStripButton3.Enabled = True
                ToolStripButton4.Enabled = True
                TextBox1.Select()
                coloring_rows_DataGridView(DataGridView1)
                TabControlPanel2.Enabled = True
                ' Buttons 3 and 4 are enabled and 11 is disabled for an existing voucher; the else
                ' branch reverses all three.
                ToolStripButton11.Enabled = False
            Else
                ' No rows have this number, so the form is set to defaults for a new voucher
                ' numbered t1, with the current user as owner.
                ToolStripLabel9.Visible = False
                ToolStripButton11.Enabled = True
                ToolStripLabel3.Text = user_name
                ToolStripLabel8.Text = ""
                ToolStripLabel5.Visible = True
                old_num = 0
                old_orderz = 0
                ToolStripTextBox1.Text = t1
                TextBox1.Text = ""
                DateTimePicker1.Value = Now
                DomainUpDown1.Text = 1
                ComboBox3.Text = bas42
                TextBox6.Text = 1
                ComboBox19.Text = ""
                TextBox8.Text = ""
                RichTextBox1.Text = ""
                Label30.Text = ""

                ToolStripButton3.Enabled = False
                ToolStripButton4.Enabled = False
                cler_datagrid()
                TabControlPanel2.Enabled = False
                ListView2.Items.Clear()
                PictureBox5.ImageLocation = ""
                PictureBox5.Image = Nothing
                PictureBox2.ImageLocation = ""
                PictureBox2.Image = Nothing
            End If
            ' Pending UI messages are processed before refdata runs.
            Application.DoEvents()
            refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5635")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the taa01 of the drarador50 row, last in taa01 order, whose taa36 or taa40 equals t1
    ''' (each paired with the fixed type text in taa35 or taa39). It returns "" when there is no
    ''' match and Nothing after an error.
    ''' </summary>
    Function chikk1(ByVal t1 As String)
        Try
            ' AND binds tighter than OR, so each taa36/taa40 test is paired only with its own type
            ' column.
            strSQL4 = "select * from drarador50 where taa35 = 'سند قيد' and taa36 = @t1 or taa39 = 'سند قيد' and taa40 = @t1 order by taa01"

            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            Dim taa01 As String
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ' Val turns the value into a number, which is then stored as text, so a value like
                ' "0012" comes back as "12".
                taa01 = Val(data_row4("taa01"))
            Else
                taa01 = ""
            End If
            Return taa01
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5636")
        End Try
    End Function

    ''' <summary>
    ''' Opens Form256 for the number shown in Label30; the shared number is set before Show is
    ''' called. Nothing happens if the label is blank.
    ''' </summary>
    Private Sub ButtonX11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX11.Click

        Try
            If Label30.Text.Trim = "" Then
                Exit Sub
            End If
            Dim fm As New Form256
            number = Label30.Text.Trim
            fm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5637")
        End Try
    End Sub
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' The exception is suppressed only when Context equals exactly the
        ' Formatting-plus-PreferredSize combination; Formatting alone, or any other context, keeps
        ' the default behaviour.
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then
            e.ThrowException = False
        End If
    End Sub

End Class
