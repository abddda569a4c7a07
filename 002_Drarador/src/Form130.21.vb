' Deletes an invoice together with every ledger and journal row posted for it, steps between
' invoice numbers, and provides small SQL delete helpers. The delete button reads the invoice's
' row from drarador36 and takes several table names from its columns. It calls delet_record89 on
' each of those tables for the three types i21, i22 and i23, then removes the drarador36 rows and
' the drarador30 lines. The navigation buttons put a number into ToolStripTextBox1, set btm, and
' hand over to ToolStripTextBox1_Leave. The helpers share the form's oCmd field and the CSUD
' connection string, and open and close a fresh connection on each call.
Imports System.Data.SqlClient
Imports ZXing
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports QRCoder
Imports System.Data.Common
Imports System.Management
Imports System.DirectoryServices
Imports System.ServiceProcess
Imports System.Net.Mail
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Reflection.Emit
Imports AxSHDocVw
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Form130
    Inherits Form

    ''' <summary>
    ''' Deleting runs in a fixed order: demo and permission checks, a confirmation, lookup of the
    ''' invoice row, deletes in every table that row names, the drarador36 and drarador30 deletes,
    ''' then a form reset. Exceptions not already caught inside the helpers land in the Catch below.
    ''' Finally restores the cursor, including on the early Exit Sub paths.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            ' When demo1 is 1, c_dem is called for drarador36. A tajw value of "d" then shows
            ' GroupBox23, disables ToolStripButton2 and this button, and leaves before anything is
            ' deleted.
            If demo1 = 1 Then
                Call c_dem("drarador36")
                If Module1.tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()

                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    Exit Sub
                End If
            End If

            ' Only a uc24 value of exactly 1 lets the delete go on; any other value shows the
            ' message and stops.
            If uc24 <> 1 Then
                MsgBox("عذراً لاتملك صلاحية حذف هذه الفاتورة", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If
            Dim al_daily34, al_daily35, dell4, dell5, dd4 As String
            Dim msg_yanir_box As Integer
            Dim bc_delet As String
            msg_yanir_box = MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            If msg_yanir_box <> DialogResult.OK Then Exit Sub
            Cursor = Cursors.WaitCursor
            ' Both filters go as parameters, and a Nothing bill number or ffar is sent as an empty
            ' string. If several rows match, kk89 points at the last one returned, and that row
            ' supplies all the table names.
            strSQL89 = "select * from drarador36 where taa01 = @taa01 and taa07 = @taa07"
            data_adapter89 = New SqlDataAdapter(strSQL89, CSUD)
            data_adapter89.SelectCommand.Parameters.AddWithValue("@taa01", If(CStr(now_number_bill), ""))
            data_adapter89.SelectCommand.Parameters.AddWithValue("@taa07", If(ffar, ""))
            data_set89 = New DataSet
            data_adapter89.Fill(data_set89)
            kk89 = data_set89.Tables(0).Rows.Count - 1
            If kk89 >= 0 Then
                data_row89 = data_set89.Tables(0).Rows(kk89)

                ' For a row of type i23, the tables named in taa51 and taa52 are cleared first.
                ' al_daily34 and al_daily35 are reused further down for taa53 and taa19, so these
                ' deletes must run before those variables are overwritten.
                If data_row89("taa50") = "i23" Then
                    ' Each column value is passed through Modify_table three times, and the final
                    ' result is used directly as a table name in delet_record89.
                    al_daily34 = Modify_table(data_row89("taa51"))
                    al_daily34 = Modify_table(al_daily34)
                    al_daily34 = Modify_table(al_daily34)

                    al_daily35 = Modify_table(data_row89("taa52"))
                    al_daily35 = Modify_table(al_daily35)
                    al_daily35 = Modify_table(al_daily35)
                    ' With bill 15, each call removes rows whose bnumber is 15, whose acunt7 is
                    ' the given type and whose acunt11 equals the ComboBox5 text.
                    delet_record89(al_daily34, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", ComboBox5.Text)
                    delet_record89(al_daily34, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", ComboBox5.Text)
                    delet_record89(al_daily34, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", ComboBox5.Text)
                    ' The taa52 table is skipped when its name comes out empty.
                    If al_daily35 <> "" Then
                        delet_record89(al_daily35, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", ComboBox5.Text)
                        delet_record89(al_daily35, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", ComboBox5.Text)
                        delet_record89(al_daily35, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", ComboBox5.Text)
                    End If
                End If


                ' All six table names are read here, before any of the deletes below run.
                dell4 = Modify_table(data_row89("taa23"))
                dell4 = Modify_table(dell4)
                dell4 = Modify_table(dell4)

                al_daily34 = Modify_table(data_row89("taa53"))
                al_daily34 = Modify_table(al_daily34)
                al_daily34 = Modify_table(al_daily34)


                dd4 = Modify_table(data_row89("taa02"))
                dd4 = Modify_table(dd4)
                dd4 = Modify_table(dd4)

                al_daily35 = Modify_table(data_row89("taa19"))
                al_daily35 = Modify_table(al_daily35)
                al_daily35 = Modify_table(al_daily35)

                bc_delet = Modify_table(data_row89("taa24"))
                bc_delet = Modify_table(bc_delet)
                bc_delet = Modify_table(bc_delet)

                dell5 = Modify_table(data_row89("taa54"))
                dell5 = Modify_table(dell5)
                dell5 = Modify_table(dell5)

            Else
                ' When no row matches, the handler leaves here, so no table is touched.
                MsgBox("لم يتم العثور على هذه الفاتورة", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If

            ' These deletes run only when an invoice row was found; with no match, kk89 is -1
            ' and the handler leaves above.
            delet_record89(dell4, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", ComboBox5.Text)
            delet_record89(dell4, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", ComboBox5.Text)
            delet_record89(dell4, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", ComboBox5.Text)


            ' The journal table is fixed as "daily", and its columns come in a different order:
            ' daily7 holds the type and daily8 the bill number. The type and bill number therefore
            ' swap argument positions compared with the ledger calls.
            delet_record89("daily", "daily7", "i21", "daily8", now_number_bill, "daily10", ComboBox5.Text)
            delet_record89("daily", "daily7", "i22", "daily8", now_number_bill, "daily10", ComboBox5.Text)
            delet_record89("daily", "daily7", "i23", "daily8", now_number_bill, "daily10", ComboBox5.Text)


            ' Each ledger table gets three deletes, one per type. delet_record89 shows its own
            ' errors in a message box and does not rethrow, so a failing table does not stop the
            ' later deletes.
            delet_record89(bc_delet, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", ComboBox5.Text)
            delet_record89(bc_delet, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", ComboBox5.Text)
            delet_record89(bc_delet, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", ComboBox5.Text)

            delet_record89(al_daily35, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", ComboBox5.Text)
            delet_record89(al_daily35, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", ComboBox5.Text)
            delet_record89(al_daily35, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", ComboBox5.Text)

            delet_record89(al_daily34, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", ComboBox5.Text)
            delet_record89(al_daily34, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", ComboBox5.Text)
            delet_record89(al_daily34, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", ComboBox5.Text)

            delet_record89(dell5, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", ComboBox5.Text)
            delet_record89(dell5, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", ComboBox5.Text)
            delet_record89(dell5, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", ComboBox5.Text)
            ' The table read from taa02 is cleared only when TextBox2 holds text.
            If TextBox2.Text <> "" Then
                delet_record89(dd4, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", ComboBox5.Text)
                delet_record89(dd4, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", ComboBox5.Text)
                delet_record89(dd4, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", ComboBox5.Text)
            End If

            ' The invoice rows in drarador36 are deleted only after every ledger and journal delete
            ' above has been issued, so the table names read from the row are not needed again.
            delet_record89("drarador36", "taa01", now_number_bill, "taa07", ffar, "taa50", "i21")
            ' Because of the taa50 filter, drarador36 rows with the same bill number and ffar but
            ' a type other than i21, i22 or i23 are left in place.
            delet_record89("drarador36", "taa01", now_number_bill, "taa07", ffar, "taa50", "i22")
            delet_record89("drarador36", "taa01", now_number_bill, "taa07", ffar, "taa50", "i23")
            ' The lines in drarador30 are matched by bill number in taa07 and ffar in taa08, with no
            ' type filter.
            delet_record99("drarador30", "taa07", now_number_bill, "taa08", ffar)

            ' The form is returned to a blank state: the current date, ComboBox3 set to bas42, the
            ' current user's name, counters at 0 or 1, and an empty grid via cler_datagrid.
            ToolStripLabel4.Visible = False
            ToolStripLabel5.Visible = True
            DateTimePicker1.Value = Now
            ComboBox3.Text = bas42
            TextBox1.Text = 1
            TextBox2.Text = ""
            Label29.Text = 0
            TextBox7.Text = ""
            TextBox3.Text = ""
            ComboBox19.Text = ""
            ToolStripLabel3.Text = user_name
            Label22.Text = 0
            TextBox17.Text = 0
            DomainUpDown1.Text = 1
            cler_datagrid()
            MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
        Catch ex As Exception
            ' Only failures outside the delete helpers reach here, such as the lookup query or the
            ' form reset. Errors inside delet_record89 and delet_record99 have already been shown
            ' and swallowed there.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2562")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the rows of one table that match two column values. Table and column names are
    ''' concatenated into the SQL text, and the two values are bound as parameters, with Nothing
    ''' turned into an empty string. oCmd is a form-level field replaced on every call; only its
    ''' connection is used, built from CSUD and closed in Finally. Any SQL error is shown in a
    ''' message box and not rethrown, so the caller carries on.
    ''' </summary>
    Public Sub delet_record99(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        ' For example, ("drarador30", "taa07", "15", "taa08", "x") gives "delete from drarador30 where
        ' taa07 = @v1 and taa08 = @v2 " with @v1 = "15" and @v2 = "x".
        Dim query As String = "delete from " & table_name & " where " & t1 & " = @v1 and " & t3 & " = @v2 "
        Dim cmd As SqlCommand = New SqlCommand(query, oCmd.Connection)
        cmd.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd.Parameters.AddWithValue("@v2", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4978")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    Public Sub delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim query As String = "delete from " & table_name & " where " & t1 & " = @v1 and " & t3 & " = @v2 and " & t5 & " = @v3 "
        Dim cmd As SqlCommand = New SqlCommand(query, oCmd.Connection)
        cmd.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd.Parameters.AddWithValue("@v2", If(t4, ""))
        cmd.Parameters.AddWithValue("@v3", If(t6, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4381")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Jumps to number 1 and sets btm to 1, then passes the same sender and event arguments to
    ''' ToolStripTextBox1_Leave.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ToolStripTextBox1.Text = 1
        btm = 1
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Steps back one number but never below 1. Text "5" becomes 4 and text "1" stays 1.
        ' Non-numeric text, which Val reads as 0, also gives 1.
        If Val(ToolStripTextBox1.Text.Trim) - 1 > 0 Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) - 1
            btm = 1
        Else
            ToolStripTextBox1.Text = 1
            btm = 1
        End If
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Steps forward but stops at the highest taa01. btm is set to 2 here, while the first and
    ''' previous buttons set it to 1.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click

        ' The highest taa01 is the upper bound; an empty drarador36 gives 1.
        strSQL1 = "select top 1 * from drarador36 order by taa01 DESC"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1("taa01"))
        Else
            lastID = 1
        End If

        ' With lastID 10, text "9" or "12" becomes 10, and text "3" becomes 4.
        If Val(ToolStripTextBox1.Text.Trim) + 1 >= lastID Then
            ToolStripTextBox1.Text = lastID
            btm = 2
        Else
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) + 1
            btm = 2
        End If

        ToolStripTextBox1_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Jumps to the highest taa01 in drarador36, or to 1 when the table is empty, using the same
    ''' query as the next button.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        strSQL1 = "select top 1 * from drarador36 order by taa01 DESC"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1("taa01"))
        Else
            lastID = 1
        End If
        ' btm is 2 here as for the next button, and ToolStripTextBox1_Leave receives the same
        ' sender and event arguments.
        ToolStripTextBox1.Text = lastID
        btm = 2
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Reads the number after the last colon in the clicked item's text, writes it into Column7 of
    ''' the current grid row, then calls refdata. The loop walks back from the end: for "Price:250"
    ''' (length 9) the colon is found at j = 3, so zzw is the last three characters, "250". A colon
    ''' as the final character gives j = 0, an empty zzw and a value of 0.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim idd, zzw, zzk As String
        idd = CType(sender, ToolStripItem).Text
        Dim lo As Decimal
        ' ron holds the current row's index as text and picks the row whose Column7 is written
        ' below.
        ron = DataGridView1.CurrentRow.Index.ToString
        For j = 0 To idd.Length
            If idd.Substring(idd.Length - (j + 1), 1) = ":" Then
                zzw = idd.Substring(idd.Length - j, j)
                Exit For
            End If
        Next
        If zzw = "" Then
            lo = 0
        Else
            lo = zzw.Trim
        End If
        ' Format with "n0" rounds to a whole number before CDbl turns it back into a number, so
        ' 249.6 is stored as 250.
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(Format(lo, "n0"))
        Call refdata()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim idd, zzw, zzk As String
        Dim lo As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        For j = 0 To idd.Length
            If idd.Substring(idd.Length - (j + 1), 1) = ":" Then
                zzw = idd.Substring(idd.Length - j, j)
                Exit For
            End If
        Next
        If zzw = "" Then
            lo = 0
        Else
            lo = zzw.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(Format(lo, "n0"))
        Call refdata()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim idd, zzw, zzk As String
        Dim lo As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        For j = 0 To idd.Length
            If idd.Substring(idd.Length - (j + 1), 1) = ":" Then
                zzw = idd.Substring(idd.Length - j, j)
                Exit For
            End If
        Next
        If zzw = "" Then
            lo = 0
        Else
            lo = zzw.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(Format(lo, "n0"))
        Call refdata()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim idd, zzw, zzk As String
        Dim lo As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        For j = 0 To idd.Length
            If idd.Substring(idd.Length - (j + 1), 1) = ":" Then
                zzw = idd.Substring(idd.Length - j, j)
                Exit For
            End If
        Next
        If zzw = "" Then
            lo = 0
        Else
            lo = zzw.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(Format(lo, "n0"))
        Call refdata()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim idd, zzw, zzk As String
        Dim lo As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        For j = 0 To idd.Length
            If idd.Substring(idd.Length - (j + 1), 1) = ":" Then
                zzw = idd.Substring(idd.Length - j, j)
                Exit For
            End If
        Next
        If zzw = "" Then
            lo = 0
        Else
            lo = zzw.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(Format(lo, "n0"))
        Call refdata()
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim idd, zzw, zzk As String
        Dim lo As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        For j = 0 To idd.Length
            If idd.Substring(idd.Length - (j + 1), 1) = ":" Then
                zzw = idd.Substring(idd.Length - j, j)
                Exit For
            End If
        Next
        If zzw = "" Then
            lo = 0
        Else
            lo = zzw.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(Format(lo, "n0"))
        Call refdata()

    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim idd, zzw, zzk As String
        Dim lo As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        For j = 0 To idd.Length
            If idd.Substring(idd.Length - (j + 1), 1) = ":" Then
                zzw = idd.Substring(idd.Length - j, j)
                Exit For
            End If
        Next
        If zzw = "" Then
            lo = 0
        Else
            lo = zzw.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(Format(lo, "n0"))
        Call refdata()
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim idd, zzw, zzk As String
        Dim lo As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        For j = 0 To idd.Length
            If idd.Substring(idd.Length - (j + 1), 1) = ":" Then
                zzw = idd.Substring(idd.Length - j, j)
                Exit For
            End If
        Next
        If zzw = "" Then
            lo = 0
        Else
            lo = zzw.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(Format(lo, "n0"))
        Call refdata()
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim idd, zzw, zzk As String
        Dim lo As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        For j = 0 To idd.Length
            If idd.Substring(idd.Length - (j + 1), 1) = ":" Then
                zzw = idd.Substring(idd.Length - j, j)
                Exit For
            End If
        Next
        If zzw = "" Then
            lo = 0
        Else
            lo = zzw.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(Format(lo, "n0"))
        Call refdata()
    End Sub

    ''' <summary>
    ''' The grid is enabled first, then ToolStripButton2_Click runs with save11 set to 1, and save11
    ''' goes back to 0 once that call returns normally. If the call throws, Label98 is cleared,
    ''' Label99, Label102 and TextBox16 are set to 0, Panel2 is hidden and the grid is enabled
    ''' again.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try


            DataGridView1.Enabled = True
            save11 = 1
            Call ToolStripButton2_Click(sender, e)
            save11 = 0
        Catch en As Exception
            Label98.Text = ""
            Label99.Text = 0
            Label102.Text = 0
            TextBox16.Text = 0
            Panel2.Visible = False
            DataGridView1.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Hides Panel2 and hands input back to the grid; clicking Label38 runs this same handler.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Panel2.Visible = False
        DataGridView1.Enabled = True
    End Sub

    Private Sub Label38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label38.Click
        Call Button7_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Deletes every row of a table whose column t1 equals t2, with t2 bound as a parameter and
    ''' Nothing sent as an empty string. The connection is opened before the Try, so a failure to
    ''' connect reaches the caller as an exception. A failing delete is shown in a message box
    ''' instead.
    ''' </summary>
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim query As String = "delete from " & table_name & " where " & t1 & " = @v1"
        Dim cmd As SqlCommand = New SqlCommand(query, oCmd.Connection)
        cmd.Parameters.AddWithValue("@v1", If(t2, ""))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2724")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Deletes all rows of the named table with no filter. As in delet_caltevik, a failed Open
    ''' reaches the caller, while a failed delete is shown and swallowed.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim query As String = "delete from " & table_name
        Dim cmd As SqlCommand = New SqlCommand(query, oCmd.Connection)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
