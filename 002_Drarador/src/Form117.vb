Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D

Partial Public Class Form117
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox10 As ComboBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents ComboBox11 As ComboBox
    Friend WithEvents ProgressBar1 As ProgressBar

    Dim data_adapter41 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_set41 As DataSet
    Dim data_set1 As DataSet
    Dim data_set2 As DataSet
    Dim data_row41 As DataRow
    Dim data_row1 As DataRow
    Dim data_row2 As DataRow
    Dim kk41, kk1, kk2 As Integer
    Dim strSQL41, strSQL1, strSQL2 As String
    Dim bba As Integer
    Dim boi, dtt1, r1_n1, r1_n2 As String
    Dim doo1, msg1_117 As Integer
    ''' <summary>
    ''' Prepares a blank new transaction: the next number, default credit accounts, pick lists and
    ''' an empty grid. Any exception stops the rest of the setup and only shows a message.
    ''' </summary>
    Private Sub Process3_Exited(sender As Object, e As EventArgs) Handles Process3.Exited 'لا تحذف هذه السطور مطلقا فهي تعمل عند فتح الحركة 
        Try
            doo1 = 1

            ToolStripLabel4.Text = user_name


            strSQL1 = "select * from drarador015 order by taa01 "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            ' The last row by taa01 is taken as the latest transaction. Its number plus one
            ' becomes the new number, for example 41 gives 42, and its account columns become the
            ' defaults for the new entry. With no rows the number starts at 1 and the defaults are
            ' empty.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            Dim bbb As Integer
            Dim kkl01, kkl02, kkl04, kkl05, kkl06 As String
            If kk1 >= 0 Then

                data_row1 = data_set1.Tables(0).Rows(kk1)
                bbb = Val(data_row1("taa01"))
                bbb = bbb + 1
                kkl01 = data_row1("taa25")
                kkl02 = data_row1("taa26")
                kkl06 = data_row1("taa30")
                kkl04 = data_row1("taa27")
                kkl05 = data_row1("taa33")

            Else
                bbb = 1

                kkl01 = ""
                kkl02 = ""
                kkl06 = ""
                kkl04 = ""

                kkl05 = ""
            End If

            ToolStripTextBox1.Text = bbb
            ' bba keeps the number that updatee receives. boi "n" marks the screen as a new
            ' transaction, so saving inserts rather than updates.
            bba = (ToolStripTextBox1.Text)
            boi = "n"
            ToolStripLabel5.Visible = False

            DateTimePicker1.Value = Now
            TextBox13.Text = ""

            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""


            ComboBox5.Items.Clear()
            strSQL2 = "select * from drarador015 order by taa11"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Duplicates are removed by comparing each value only with the previous one. This
            ' works because the query orders by the same column, so equal values sit together. For
            ' example, A, A, B adds A and B.
            For rr = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(rr)
                If rr = 0 Then
                    r1_n1 = data_row2("taa11")
                    ComboBox5.Items.Add(r1_n1)
                    r1_n2 = r1_n1

                Else
                    r1_n1 = data_row2("taa11")
                    If r1_n1 <> r1_n2 Then
                        ComboBox5.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox5.Text = ""

            ComboBox6.Items.Clear()
            ComboBox6.Text = ""

            ComboBox7.Items.Clear()
            strSQL2 = "select * from drarador015 order by taa13"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For rr = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(rr)
                If rr = 0 Then
                    r1_n1 = data_row2("taa13")
                    ComboBox7.Items.Add(r1_n1)
                    r1_n2 = r1_n1

                Else
                    r1_n1 = data_row2("taa13")
                    If r1_n1 <> r1_n2 Then
                        ComboBox7.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox7.Text = ""

            ComboBox9.Items.Clear()
            strSQL2 = "select * from drarador015 order by taa14"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For rr = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(rr)
                If rr = 0 Then
                    r1_n1 = data_row2("taa14")
                    ComboBox9.Items.Add(r1_n1)
                    r1_n2 = r1_n1

                Else
                    r1_n1 = data_row2("taa14")
                    If r1_n1 <> r1_n2 Then
                        ComboBox9.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox9.Text = ""

            ComboBox8.Items.Clear()
            strSQL2 = "select * from drarador015 order by taa15"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For rr = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(rr)
                If rr = 0 Then
                    r1_n1 = data_row2("taa15")
                    ComboBox8.Items.Add(r1_n1)
                    r1_n2 = r1_n1

                Else
                    r1_n1 = data_row2("taa15")
                    If r1_n1 <> r1_n2 Then
                        ComboBox8.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox8.Text = ""

            TextBox8.Text = "0"

            TextBox9.Text = "0"

            TextBox12.Text = "0"

            TextBox10.Text = "0"

            TextBox17.Text = "0"

            TextBox15.Text = "0"

            Label31.Text = "0"


            TextBox11.Text = ""


            DataGridView1.Rows.Clear()
            ' 0 To 20 adds 21 empty rows for entry.
            For ee = 0 To 20
                DataGridView1.Rows.Add()

            Next


            coloring_rows_DataGridView(DataGridView1)

            AutoNumberDataGridRows(DataGridView1)


            ComboBox1.Items.Clear()
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
            ComboBox4.Items.Clear()

            ComboBox10.Items.Clear()
            ComboBox11.Items.Clear()

            ' Only treetable rows with cchek = 0 are offered. The same acom values fill all six
            ' account lists.
            strSQL2 = "select * from treetable where cchek = 0 order by aname "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For rr = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(rr)
                ComboBox1.Items.Add(data_row2("acom"))
                ComboBox2.Items.Add(data_row2("acom"))
                ComboBox3.Items.Add(data_row2("acom"))
                ComboBox4.Items.Add(data_row2("acom"))

                ComboBox10.Items.Add(data_row2("acom"))
                ComboBox11.Items.Add(data_row2("acom"))
            Next

            TextBox16.Text = ""
            Label38.Text = "0"
            Label35.Text = "0"

            ' Defaults are applied after the lists are filled, so the last transaction's accounts
            ' are shown. ComboBox11 takes bas38 instead.
            ComboBox1.Text = kkl01
            ComboBox2.Text = kkl02
            ComboBox10.Text = kkl06
            ComboBox3.Text = kkl04
            ComboBox4.Text = kkl05
            ComboBox11.Text = bas38
            Label29.Text = "N"
            TextBox13.Select()
            TextBox13.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2726")
        End Try
    End Sub

    Private Sub Label38_TextChanged(sender As Object, e As EventArgs) Handles Label38.TextChanged

    End Sub
    ''' <summary>
    ''' Alternates row colours: even indexes are Lavender and odd indexes are Ivory.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)

        Try
            Dim cloro1 As Integer
            For r = 0 To dgv.Rows.Count - 1
                If r = 0 Then
                    dgv.Rows(r).DefaultCellStyle.BackColor = Color.Lavender
                    cloro1 = 1
                ElseIf cloro1 = 1 Then
                    dgv.Rows(r).DefaultCellStyle.BackColor = Color.Ivory
                    cloro1 = 0
                Else
                    dgv.Rows(r).DefaultCellStyle.BackColor = Color.Lavender
                    cloro1 = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2135")
        End Try
    End Sub
    Private Sub ToolStripMenuItem25_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem25.Click
        Process4_Exited(sender, e)
    End Sub
    ''' <summary>
    ''' Re-saves every stored transaction in taa01 order. Each one is first loaded through
    ''' ToolStripTextBox1_Leave and then passed through the normal save handler, so it is validated
    ''' the same way as a manual save.
    ''' </summary>
    Private Sub Process4_Exited(sender As Object, e As EventArgs) Handles Process4.Exited
        Try

            strSQL41 = "select * from drarador015 order by taa01 "
            data_adapter41 = New SqlClient.SqlDataAdapter(strSQL41, CSUD)
            data_set41 = New DataSet
            data_adapter41.Fill(data_set41)
            kk41 = data_set41.Tables(0).Rows.Count - 1

            For ii = 0 To kk41
                data_row41 = data_set41.Tables(0).Rows(ii)

                ToolStripTextBox1.Text = data_row41("taa01")
                ToolStripTextBox1_Leave(sender, e)
                ' Setting 5 before each save suppresses the confirmation prompt, so the batch runs
                ' without asking once per transaction.
                msg1_117 = 5
                ' If validation fails, the save handler shows its message and skips only this
                ' transaction. The loop then goes on with the next one.
                ToolStripButton2_Click(sender, e)

                ' Lets the form repaint and the progress bar move during the loop, which would
                ' otherwise block the UI thread until the end.
                System.Windows.Forms.Application.DoEvents()
                Sppr(ii, kk41)
                ProgressBar1.Value = ppr
            Next
            ProgressBar1.Value = "0"

            MsgBox("تمت عملية تعديل كل المعاملات", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A5150")
        Finally
            msg1_117 = 5
            ProgressBar1.Value = "0"
        End Try
    End Sub
    ''' <summary>
    ''' The header numbers start at 1 and skip the new-row placeholder. The 21 prepared rows are
    ''' therefore numbered 1 to 21.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            Dim lineNo As Integer
            DataGridView1.RowHeadersWidth = 62
            lineNo = 1
            For Each row As DataGridViewRow In dgv.Rows
                If row.IsNewRow = False Then
                    row.HeaderCell.Value = lineNo.ToString
                    lineNo += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Saves the current transaction. Checks run in a fixed order: client, transaction type, then
    ''' the credit accounts in ComboBox1, ComboBox2, ComboBox10 and ComboBox3. The first empty one
    ''' shows a message, takes focus and stops the save. Whitespace-only text counts as empty.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

        Try
            lap_datagridveiw1()
            refdata()
            DataGridView1.EndEdit()

            If TextBox13.Text.Trim = "" Then
                MsgBox("يرجى ادخال اسم حساب العميل", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox13.Focus()
                Exit Sub
            End If


            If ComboBox8.Text.Trim = "" Then
                MsgBox("يرجى ادخال نوع المعاملة", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ComboBox8.Focus()
                Exit Sub
            End If

            If ComboBox1.Text.Trim = "" Then
                MsgBox("يرجى حساب دائن الرسوم", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ComboBox1.Focus()
                Exit Sub
            End If


            If ComboBox2.Text.Trim = "" Then
                MsgBox("يرجى ادخال حساب دائن التأمين", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ComboBox2.Focus()
                Exit Sub
            End If

            If ComboBox10.Text.Trim = "" Then
                MsgBox("يرجى ادخال حساب دائن الفحص", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ComboBox10.Focus()
                Exit Sub
            End If

            If ComboBox3.Text.Trim = "" Then
                MsgBox("يرجى ادخال حساب دائن الأتعاب", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ComboBox3.Focus()
                Exit Sub
            End If

            ' The prompt is skipped when msg1_117 is 5, which the batch re-save sets. Anything but
            ' OK cancels without saving.
            If msg1_117 <> 5 Then
                If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
            End If

            ' Commits any cell still in edit mode so the saved grid matches what is on screen.
            DataGridView1.EndEdit()
            lap_datagridveiw1()

            ' In .NET format strings "/" is the current culture's date separator, so the stored
            ' text depends on the machine's culture. Year, month and day are always padded to 4, 2
            ' and 2 digits.
            dtt1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' Only "n" and "o" are handled. Any other value of boi saves nothing and gives no
            ' message.
            If boi = "n" Then
                Call saave()

                ToolStripButton1_Click(sender, e)

            ElseIf boi = "o" Then
                ' A number of 0 means no stored transaction is loaded, so there is nothing to
                ' update.
                If bba = 0 Then Exit Sub
                Call updatee(bba)
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2727")
        End Try

    End Sub
End Class
