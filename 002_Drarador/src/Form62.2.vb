' Bulk actions and imports for a materials table (treetable1), reached from the toolstrip menu of
' Form62. One action reads an Excel sheet and, for each named row, flags the matching material or
' adds a location record. Three actions set trem62 for every material of type 1, 4 or 5. Another
' repairs materials with zero flength by rebuilding their mfraction path from their parent. The
' last rescales grid prices so that they meet a target total. Each database write goes through
' update_record17 or other update and insert helpers, and each helper opens its own connection to
' CSUD.
Imports System.Data
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.TabStrip
Imports DevComponents.Editors

Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens a new, modeless Form237 on each click, so repeated clicks stack windows.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Dim frm As New Form237
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem07_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        Dim frm As New Form194
        frm.Show()
    End Sub

    ''' <summary>
    ''' Runs the same import routine that Process3.Exited would trigger.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        Process3_Exited(sender, e)
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        Dim frm As New Form104
        frm.Show()
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Only the two listed label sizes change the numeric boxes; any other selection leaves their
    ''' current values untouched.
    ''' </summary>
    Private Sub ComboBox16_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox16.SelectedIndexChanged
        If ComboBox16.Text = "5سم × 2.4سم" Then
            NumericUpDown4.Value = 30
            NumericUpDown6.Value = 50
        ElseIf ComboBox16.Text = "3.8سم × 2.5سم" Then
            NumericUpDown4.Value = 35
            NumericUpDown6.Value = 40
        End If
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        Process4_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Excel import. Each sheet row is matched to a material by its name column, and the extra
    ''' columns decide which writes happen.
    ''' </summary>
    Private Sub Process4_Exited(sender As Object, e As EventArgs) Handles Process4.Exited

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim conStr As String
            Dim adapter As OleDb.OleDbDataAdapter
            Dim oledbCmd As OleDb.OleDbCommand
            Dim SQLQuery As String
            Dim myOleConn As OleDb.OleDbConnection

            ' Resets the shared a_seri field before each import.
            a_seri = 0

            Try
                ' Starts browsing from the folder used by the last import, or from the C: drive
                ' the first time.
                If naem62_3 = Nothing Or naem62_3 = "" Then
                    OpenFileDialog1.InitialDirectory = "c:"
                Else
                    OpenFileDialog1.InitialDirectory = naem62_3
                End If
                OpenFileDialog1.FileName = ""
                OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls"
                OpenFileDialog1.FilterIndex = 2
                Dim r As String
                If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    pthfile = OpenFileDialog1.FileName
                    r = OpenFileDialog1.SafeFileName.Length
                    ' Keeps only the folder part of the path for the next run. For example,
                    ' "C:\data\items.xls" (17 chars) minus "items.xls" (9) minus the separator
                    ' leaves "C:\data".
                    naem62_3 = pthfile.Substring(0, pthfile.Length - r - 1)
                Else
                    Exit Sub
                End If
            Catch ex As Exception

            End Try

            ' The ACE OLEDB provider reads the workbook, and "Excel 12.0" lets it open .xls files.
            conStr = "Provider=Microsoft.ACE.OLEDB.12.0;data source= '" & pthfile & "';Extended Properties=Excel 12.0;"
            Dim ds As New DataSet
            ' Selects columns A to AZ. The first row supplies the header names that are looked up
            ' below.
            SQLQuery = "Select * from [$A:AZ]"
            myOleConn = New OleDb.OleDbConnection(conStr)
            oledbCmd = New OleDb.OleDbCommand(SQLQuery, myOleConn)
            adapter = New OleDb.OleDbDataAdapter(oledbCmd)
            adapter.Fill(ds)
            Dim x As Integer = ds.Tables(0).Rows.Count - 1
            Me.Focus()
            ProgressBar1.Visible = True

            ' Stops at the first row whose header lookup fails: the exception jumps to the outer
            ' Catch, and earlier rows stay written.
            For do_b = 0 To x
                Dim dr As DataRow = ds.Tables(0).Rows(do_b)
                dr("رمز المادة").ToString.Trim()

                Dim recipe_number As String = dr("اسم المادة").ToString.Trim
                Dim recipe_number_5 As String = dr("الصلاحية").ToString.Trim
                Dim recipe_number_6 As String = dr("الموقع").ToString.Trim
                Dim recipe_number_w As String = dr("المستودع").ToString.Trim
                ' Blank material names are skipped silently.
                If recipe_number = "" Then
                Else

                    strSQL3 = "select * from treetable1 where mname = @mname"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mname", recipe_number)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    ' If several materials share the name, kk3 points at the last one returned,
                    ' and only that one is touched.
                    kk3 = data_set3.Tables(0).Rows.Count() - 1

                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        ' Any non-empty validity cell flags the material: trem67 is set to "1"
                        ' whatever the cell holds.
                        If recipe_number_5 <> "" Then
                            update_record17("treetable1", "trem67", "1", "serial", data_row3("serial"))
                        End If
                        ' A non-empty location cell adds a bshow3 record that copies the
                        ' material's number, name and mcom along with the sheet's warehouse and
                        ' location.
                        If recipe_number_6 <> "" Then
                            insert_record_li100("bshow3", data_row3("mnumber"), data_row3("mname"), data_row3("mcom"), recipe_number_w, recipe_number_6, "", "", "", "", "", "", "")
                        End If

                    End If
                End If
            Next
        Catch iq As Exception
            MsgBox(iq.Message(), MsgBoxStyle.Exclamation, "DorroRio - A5083")
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar1.Visible = False
        End Try
    End Sub
    ''' <summary>
    ''' Builds the UPDATE text from table and column names, so those must be trusted identifiers.
    ''' Only the two values go in as parameters, and Nothing becomes "". Errors are shown, not
    ''' rethrown, so a calling loop keeps going after a failed row.
    ''' </summary>
    Sub update_record17(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            Dim SQLQuery As String = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
            Dim oCmd1 As SqlCommand = New SqlCommand(SQLQuery, oCmd.Connection)
            oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd1.Parameters.AddWithValue("@t4", If(t4, ""))
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A5085")
        Finally
            ' Closes the per-call connection even after an error, because every call opens a new
            ' one.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets trem62 to "1" for every material of type 1, 4 or 5. The prompt names this the base VAT
    ''' rate. The two handlers below use "2" for the zero rate and "3" for exempt.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        Try
            Dim opt51 As DialogResult = MessageBox.Show("هل تريد بالتأكيد تعديل كل المواد لنسبة ضريبة القيمة المضافة الخاضعة للنسبة الاساسية هل انت متأكد؟ ", "تحذير", MessageBoxButtons.YesNo)
            If opt51 <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            ' Loads every matching row first and then updates them one by one, with no
            ' transaction. A failure partway leaves earlier rows changed.
            strSQL3 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mfraction"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count() - 1
            For x1 = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(x1)
                update_record19("treetable1", "trem62", "1", "serial", data_row3("serial"))
            Next
            MsgBox("لقد تمت عملية التعديل بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch iq As Exception
            MsgBox(iq.Message(), MsgBoxStyle.Exclamation, "DorroRio - A5217")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        Try
            Dim opt51 As DialogResult = MessageBox.Show("هل تريد بالتأكيد تعديل كل المواد لنسبة ضريبة القيمة المضافة الخاضعة للنسبة الصفرية هل انت متأكد؟ ", "تحذير", MessageBoxButtons.YesNo)
            If opt51 <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            strSQL3 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mfraction"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count() - 1
            For x1 = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(x1)
                update_record19("treetable1", "trem62", "2", "serial", data_row3("serial"))
            Next
            MsgBox("لقد تمت عملية التعديل بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch iq As Exception
            MsgBox(iq.Message(), MsgBoxStyle.Exclamation, "DorroRio - A5411")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        Try
            Dim opt51 As DialogResult = MessageBox.Show("هل تريد بالتأكيد تعديل كل المواد لنسبة ضريبة القيمة المضافة الخاضعة للنسبة المعفا هل انت متأكد؟ ", "تحذير", MessageBoxButtons.YesNo)
            If opt51 <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            strSQL3 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mfraction"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count() - 1
            For x1 = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(x1)
                update_record19("treetable1", "trem62", "3", "serial", data_row3("serial"))
            Next
            MsgBox("لقد تمت عملية التعديل بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch iq As Exception
            MsgBox(iq.Message(), MsgBoxStyle.Exclamation, "DorroRio - A5412")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Repairs materials of type 1, 4 or 5 whose flength is 0 by attaching them under their parent,
    ''' the rows whose mcom equals this row's mprime.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        Try
            Dim opt51 As DialogResult = MessageBox.Show("هل تريد بالتأكيد فحص ومعالجة المواد المختفية في الدليل هل انت متأكد؟ ", "تحذير", MessageBoxButtons.YesNo)
            If opt51 <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' AND binds tighter than OR here, so each mchek value is paired with flength = '0'.
            strSQL3 = "select * from treetable1 where mchek = '1' and flength = '0' or mchek = '4' and flength = '0' or mchek = '5' and flength = '0' order by mfraction"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count() - 1
            Dim d, k, f As String
            Dim a As Integer
            For x1 = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(x1)
                d = data_row3("mprime")
                k = data_row3("mname")
                strSQL2 = "select * from treetable1 where mcom = @mcom order by mfraction"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", If(d, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count() - 1
                ' Rows with no parent match are left unchanged.
                If kk2 >= 0 Then
                    ' Because the lookup is ordered by mfraction, the last row is the one with the
                    ' highest mfraction.
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    f = data_row2("mfraction")
                    a = data_row2("flength")
                    a = a + 1
                    ' The new path is that mfraction with this row's mnumber appended, one level
                    ' deeper. For example, "0102" with flength 2 and mnumber "07" gives "010207"
                    ' with flength 3.
                    f = f & data_row3("mnumber")
                    update_record20("treetable1", "flength", a, "mfraction", f, "serial", data_row3("serial"))
                End If
            Next
            MsgBox("لقد تمت عملية التعديل بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            ' Closes the form only after a full successful pass. An error leaves it open with the
            ' message shown.
            Me.Close()
        Catch iq As Exception
            MsgBox(iq.Message(), MsgBoxStyle.Exclamation, "DorroRio - A5218")
        End Try
    End Sub

    Private Sub CheckBox8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox8.CheckedChanged
        barcode1()
    End Sub

    ''' <summary>
    ''' Rescales each grid row's price so that the grid total follows the figure typed in TextBox40.
    ''' The base total in Label102 is the old total.
    ''' </summary>
    Private Sub TextBox40_TextChanged(sender As Object, e As EventArgs) Handles TextBox40.TextChanged
        Try

            Dim z3, z2, z1 As Decimal
            Dim z5, z4 As Decimal
            z3 = Val(TextBox40.Text.Trim)
            z2 = Val(Label102.Text.Trim)
            If z2 <> 0 Then
                ' Relative change against the base. For example, 120 typed over a base of 100
                ' gives z1 = 0.2. Clearing the box gives Val = 0 and z1 = -1, which sets every new
                ' price to 0.
                z1 = (z3 - z2) / z2
            Else
                z1 = 0
            End If

            ' Rounds the ratio with the countn format before it is applied to the rows.
            z1 = Format(z1, countn)
            lap_datagridveiw(DataGridView2)
            z5 = 0
            z4 = 0
            ' Column18 is the base price and Column15 the quantity. A row with 10 and 3 and z1 =
            ' 0.2 gets Column16 = 12 and Column17 = 36. It adds 36 to z5 and 30 to z4.
            For d As Integer = 0 To cr11
                DataGridView2.Rows(d).Cells("Column16").Value = Val(DataGridView2.Rows(d).Cells("Column18").Value) * z1 + Val(DataGridView2.Rows(d).Cells("Column18").Value)
                DataGridView2.Rows(d).Cells("Column17").Value = Val(DataGridView2.Rows(d).Cells("Column16").Value) * Val(DataGridView2.Rows(d).Cells("Column15").Value)
                z5 = z5 + Val(DataGridView2.Rows(d).Cells("Column17").Value)
                z4 = z4 + Val(DataGridView2.Rows(d).Cells("Column18").Value) * Val(DataGridView2.Rows(d).Cells("Column15").Value)
            Next
            ' Label102 is refilled from base prices times quantities, so later edits still scale
            ' from the original prices rather than compounding.
            Label102.Text = CDbl(z4.ToString(countn))
            Label97.Text = CDbl(z5.ToString(countn))
            ' Label136 shows the new total minus the base total.
            Label136.Text = Val(Label97.Text) - Val(Label102.Text)
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A5028")
        End Try
    End Sub
End Class
