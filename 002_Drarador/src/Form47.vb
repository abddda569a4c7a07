' Builds a ranked profit report for a chosen date range, using two database tables, mpro and
' tbalance, as working storage. Clicking OK empties both tables. Then adraw1 fills mpro, either by
' totalling profit rows per account (kind 1) or by netting debt against credit in each account's
' own table through adraw (kind 2), and one row recording the range goes into tbalance. The form
' reads mpro back sorted by netpro and shows it in DataGrid1, with a column layout chosen by kind.
' The fields strtdate, enddate, kind and mm carry state between the click handler and these
' helpers, and closing the form empties both tables again.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Math
Public Class Form47
    Inherits System.Windows.Forms.Form
    <DllImport("user32", CharSet:=CharSet.Auto, SetLastError:=True)> Public Shared Function ActivateKeyboardLayout(ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr
    End Function
    Dim data_adapter As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Holds the mpro rows read back in Label3_Click; both DisplayResults methods bind its
    ''' Tables(0), so it must be filled before either runs.
    ''' </summary>
    Dim data_set As New DataSet
    Dim data_table As DataTable
    Dim strSQL As String
    Dim bill As String, bond As String
    Dim selcon1 As String, selcon2 As String
    Dim cdat As String, camount As String
    ''' <summary>
    ''' strtdate and enddate are set as yyyy/MM/dd text in Label3_Click and read as query parameters
    ''' by adraw and adraw1.
    ''' </summary>
    Dim strtdate, enddate As String, oCmd As SqlClient.SqlCommand
    Dim data_row As DataRow
    ''' <summary>
    ''' kind becomes 1 or 2 in adraw1, depending on the checked radio button, and later picks the
    ''' grid layout and the preview source; mm is a running row number that kind 2 advances per
    ''' account and nothing here resets.
    ''' </summary>
    Dim kl, i, matex, mm, kind As Integer
    ''' <summary>
    ''' ll3 keeps the last debt-minus-credit total computed by adraw.
    ''' </summary>
    Dim ll3 As Decimal, lang As Long

    ''' <summary>
    ''' Column layout for kind 1: the four MappingNames follow the order of the four values
    ''' insert_record writes to mpro, namely number, account, bill count and net profit. TableStyles
    ''' is cleared first so a style from an earlier run with the same MappingName does not clash
    ''' with the new one.
    ''' </summary>
    Private Sub DisplayResults()
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)
        Dim ts As New DataGridTableStyle
        ts.MappingName = data_set.Tables(0).TableName
        ts.BackColor = Color.White
        ts.AlternatingBackColor = Color.PapayaWhip
        ts.ForeColor = Color.SaddleBrown
        ts.GridLineColor = Color.OldLace
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.HeaderBackColor = Color.NavajoWhite
        ts.HeaderForeColor = Color.SaddleBrown
        ts.AllowSorting = False
        ts.RowHeaderWidth = 15
        Dim tc1 As New DataGridTextBoxColumn
        tc1.MappingName = "bnumber"
        tc1.HeaderText = "الرقم"
        tc1.NullText = ""
        tc1.Width = 60
        ts.GridColumnStyles.Add(tc1)
        Dim tc2 As New DataGridTextBoxColumn
        tc2.MappingName = "acount1"
        tc2.HeaderText = "اسم الحساب"
        tc2.NullText = ""
        tc2.Width = 415
        ts.GridColumnStyles.Add(tc2)
        Dim tc3 As New DataGridTextBoxColumn
        tc3.MappingName = "billnum"
        tc3.HeaderText = "عدد الفواتير"
        tc3.NullText = ""
        tc3.Width = 120
        ts.GridColumnStyles.Add(tc3)
        Dim tc4 As New DataGridTextBoxColumn
        tc4.MappingName = "netpro"
        tc4.HeaderText = "صافي الربح"
        tc4.NullText = ""
        tc4.Width = 120
        ts.GridColumnStyles.Add(tc4)
        DataGrid1.TableStyles.Add(ts)
    End Sub
    ''' <summary>
    ''' Kind 2 layout drops the bill count column, which adraw fills with a single space, and widens
    ''' the name column from 415 to 535, so 60+535+120 = 715 matches 60+415+120+120.
    ''' </summary>
    Private Sub DisplayResults1()
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)
        Dim ts As New DataGridTableStyle
        ts.MappingName = data_set.Tables(0).TableName
        ts.BackColor = Color.White
        ts.AlternatingBackColor = Color.PapayaWhip
        ts.ForeColor = Color.SaddleBrown
        ts.GridLineColor = Color.OldLace
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.HeaderBackColor = Color.NavajoWhite
        ts.HeaderForeColor = Color.SaddleBrown
        ts.AllowSorting = False
        ts.RowHeaderWidth = 15
        Dim tc1 As New DataGridTextBoxColumn
        tc1.MappingName = "bnumber"
        tc1.HeaderText = "الرقم"
        tc1.NullText = ""
        tc1.Width = 60
        ts.GridColumnStyles.Add(tc1)
        Dim tc2 As New DataGridTextBoxColumn
        tc2.MappingName = "acount1"
        tc2.HeaderText = "اسم الحساب"
        tc2.NullText = ""
        tc2.Width = 535
        ts.GridColumnStyles.Add(tc2)
        Dim tc4 As New DataGridTextBoxColumn
        tc4.MappingName = "netpro"
        tc4.HeaderText = "صافي الربح"
        tc4.NullText = ""
        tc4.Width = 120
        ts.GridColumnStyles.Add(tc4)
        DataGrid1.TableStyles.Add(ts)
    End Sub
    ''' <summary>
    ''' Places the form relative to the active Form1 and seeds the pickers from the shared ffdate
    ''' and new_date values; each helper replaces the command created here before using it.
    ''' </summary>
    Private Sub Form47_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim from1 As New Form1
        BackColor = Color.FromArgb(255, 241, 242, 228)
        from1 = ActiveForm
        GroupBox1.Top = 0
        GroupBox1.Left = 2
        Me.Top = from1.Width / 5
        Me.Left = from1.Height / 2
        Me.Height = 213
        Me.Width = 228
        DateTimePicker1.Value = ffdate
        DateTimePicker2.Value = new_date
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
    End Sub

    ''' <summary>
    ''' Removes every row of the named table over a CSQD connection; an error only shows a message
    ''' box and the connection is closed either way, so callers carry on after a failed delete.
    ''' </summary>
    Sub delet_record(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim t = "delete from " & table_name
        Dim sqlc As New SqlClient.SqlCommand(t, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            sqlc.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of four values with no column list, so they land in the table's own column
    ''' order and the table must have exactly four columns. A Nothing argument becomes an empty
    ''' string, and numeric arguments such as mm or ll3 are converted to text on the way in. The
    ''' connection is opened before the Try, so a failure to connect is not caught here and reaches
    ''' the caller.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim sqlc As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            sqlc.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4)"
            sqlc.Parameters.AddWithValue("@t1", If(t1, ""))
            sqlc.Parameters.AddWithValue("@t2", If(t2, ""))
            sqlc.Parameters.AddWithValue("@t3", If(t3, ""))
            sqlc.Parameters.AddWithValue("@t4", If(t4, ""))
            sqlc.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as insert_record for a nine-column table; Label3_Click uses it to store the
    ''' date range in the fifth and sixth positions of tbalance, with blanks elsewhere.
    ''' </summary>
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, _
             ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim sqlc As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            sqlc.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9)"
            sqlc.Parameters.AddWithValue("@t1", If(t1, ""))
            sqlc.Parameters.AddWithValue("@t2", If(t2, ""))
            sqlc.Parameters.AddWithValue("@t3", If(t3, ""))
            sqlc.Parameters.AddWithValue("@t4", If(t4, ""))
            sqlc.Parameters.AddWithValue("@t5", If(t5, ""))
            sqlc.Parameters.AddWithValue("@t6", If(t6, ""))
            sqlc.Parameters.AddWithValue("@t7", If(t7, ""))
            sqlc.Parameters.AddWithValue("@t8", If(t8, ""))
            sqlc.Parameters.AddWithValue("@t9", If(t9, ""))
            sqlc.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Nets one account over the range: it sums debt and credit across rows whose dedate lies
    ''' between strtdate and enddate, both ends inclusive, and writes debt minus credit to mpro
    ''' under the current mm. For example, debts of 500 and 300 against a credit of 200 give 600,
    ''' stored as one row; a zero net or no matching rows writes nothing.
    ''' </summary>
    Sub adraw(ByVal acount As String)
        'calc acount from start date to end date
        Dim acounttable As String
        Dim data_set1 As New DataSet
        Dim i, r1 As Integer
        Dim data_row As DataRow
        Dim mdebt, mcredit As Decimal
        ' The table name is derived by passing the account through Modify_table three times, each
        ' call working on the previous result.
        acounttable = Modify_table(acount)
        acounttable = Modify_table(acounttable)
        acounttable = Modify_table(acounttable)
        strSQL = "select * from " & acounttable & " where dedate >= @strtdate and dedate <= @enddate"
        data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
        data_adapter.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
        data_adapter.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
        data_set1 = New DataSet
        data_adapter.Fill(data_set1)
        data_table = data_set1.Tables(0)
        r1 = data_set1.Tables(0).Rows.Count - 1
        If r1 >= 0 Then
            For i = 0 To r1
                data_row = data_set1.Tables(0).Rows(i)
                mdebt += data_row.Item("debt")
                mcredit += data_row.Item("credit")
            Next i
            ll3 = mdebt - mcredit
            If ll3 <> 0 Then
                insert_record("mpro", mm, acount, " ", ll3)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills mpro for the selected report. Profit rows in the range are fetched once into
    ''' data_set2. Treetable accounts with cchek other than 2 are fetched with aend '3' for the
    ''' first radio button or aend '2' for the second.
    ''' </summary>
    Sub adraw1()
        Dim data_adapter2 As SqlClient.SqlDataAdapter
        Dim data_set1 As New DataSet
        Dim data_set2 As New DataSet
        Dim data_row1, data_row2 As DataRow
        Dim i, r1, r2, fl, k, k1 As Integer
        Dim acount As String
        Dim strSQL1 As String
        Dim strSQL2 As String
        Dim amount As String
        strSQL2 = "select * from profit where dedate >= @strtdate and dedate <= @enddate"
        If RadioButton1.Checked = True Then
            strSQL1 = "select * from treetable where cchek <> 2 and aend = '3'"
            kind = 1
        ElseIf RadioButton2.Checked = True Then
            strSQL1 = "select * from treetable where cchek <> 2 and aend = '2'"
            kind = 2
        End If
        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
        data_adapter2.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        r2 = data_set2.Tables(0).Rows.Count - 1
        data_adapter = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter.Fill(data_set1)
        data_table = data_set1.Tables(0)
        r1 = data_set1.Tables(0).Rows.Count - 1
        ' Kind 1 scans every profit row for each account, adding pronet and counting rows whose
        ' acount equals acom. fl records that at least one row matched, so accounts with no profit
        ' in the range get no mpro row. For example, rows of 150 and 250 for one account insert a
        ' count of 2 and an amount of 400.
        If kind = 1 Then
            For i = 0 To r1
                data_row1 = data_set1.Tables(0).Rows(i)
                ' amount is text; each + converts it to a number, adds pronet and stores the sum
                ' back as text.
                amount = 0
                fl = 0
                k1 = 0
                For k = 0 To r2
                    data_row2 = data_set2.Tables(0).Rows(k)
                    acount = data_row2("acount")
                    If acount = data_row1("acom") Then
                        amount = amount + data_row2("pronet")
                        k1 = k1 + 1
                        fl = 1
                    End If
                Next
                If fl = 1 Then
                    ' Every kind 1 row gets the number mm + 1, since this branch does not advance
                    ' mm.
                    insert_record("mpro", mm + 1, data_row1("acom"), k1.ToString, amount)
                    fl = 0
                End If
            Next i
        ElseIf kind = 2 Then
            ' Kind 2 advances mm before each call, so adraw stores each account under a new
            ' number; an account whose net is zero leaves that number unused.
            For i = 0 To r1
                data_row1 = data_set1.Tables(0).Rows(i)
                mm = mm + 1
                adraw(data_row1("acom"))
            Next
        End If
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        ' "موافق" command
        Cursor = Cursors.WaitCursor
        ' ummprofp is a shared flag; when it is 0, the preview label is disabled for this run.
        If ummprofp = 0 Then
            Label19.Enabled = False
        End If
        strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
        Label16.Text = strtdate
        Label18.Text = enddate
        ' Both tables are emptied before adraw1 runs, so they hold only this run's rows; without
        ' this, results of earlier runs would mix into the grid.
        delet_record("mpro")
        delet_record("tbalance")
        'build date considering
        adraw1()
        insert_record1("tbalance", "", " ", "", "", strtdate, enddate, " ", " ", " ")
        'build date considering
        strSQL = "select * from mpro order by netpro asc"
        data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSQD)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        data_table = data_set.Tables(0)
        If kind = 1 Then
            DisplayResults()
        ElseIf kind = 2 Then
            DisplayResults1()
        End If
        DataGrid1.DataSource = data_set.Tables(0)
        ' Swaps the parameter panel for the grid and maximizes the now resizable window.
        GroupBox1.Visible = False
        DataGrid1.Visible = True
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        MaximizeBox = True
        Me.WindowState = FormWindowState.Maximized
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Empties the working tables on close, so this report's rows do not remain in the database.
    ''' </summary>
    Private Sub Form47_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        delet_record("mpro")
        delet_record("tbalance")
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        ' "إلغاء الأمر" command
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hover effect: the Label5 handler first resets both command labels to regular 13-point, then
    ''' this label is enlarged and underlined.
    ''' </summary>
    Private Sub Label3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseMove
        Label5_MouseMove(sender, e)
        Label3.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label4.MouseMove
        Label5_MouseMove(sender, e)
        Label4.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Label5 acts as the reset area, restoring both command labels to their normal look.
    ''' </summary>
    Private Sub Label5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label5.MouseMove
        Label3.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label4.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' The buttons reuse the label handlers, so keyboard and mouse activation run the same code.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Label3_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Label4_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Focus gives the same highlight as hovering; e1 is never assigned and stays Nothing, which
    ''' works because the MouseMove handlers ignore their event argument.
    ''' </summary>
    Private Sub Button1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Enter
        Dim e1 As MouseEventArgs
        Label5_MouseMove(sender, e1)
        Label3_MouseMove(sender, e1)
    End Sub

    Private Sub Button1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Leave
        Dim e1 As MouseEventArgs
        Label3_MouseMove(sender, e1)
    End Sub

    Private Sub Button2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Enter
        Dim e1 As MouseEventArgs
        Label5_MouseMove(sender, e1)
        Label4_MouseMove(sender, e1)
    End Sub

    Private Sub Button2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Leave
        Dim e1 As MouseEventArgs
        Label4_MouseMove(sender, e1)
    End Sub

    ''' <summary>
    ''' Passes the report choice to the preview through the shared bond_kind value, mmpro for kind 1
    ''' and mmpro1 for kind 2, then opens Form18 with its title set.
    ''' </summary>
    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click
        'preview form profit
        Dim from18 As New Form18
        If kind = 1 Then
            bond_kind = "mmpro"
        ElseIf kind = 2 Then
            bond_kind = "mmpro1"
        End If
        from18.Text = "معاينة الحسابات الأكثر ربحاً"
        from18.Show()
    End Sub
    Private Sub Label19_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label19.MouseMove
        Label20_MouseMove(sender, e)
        Label19.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Restores Label19 to bold 14-point without underline, undoing the hover style that
    ''' Label19_MouseMove applies.
    ''' </summary>
    Private Sub Label20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseMove
        Label19.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
    End Sub
End Class
