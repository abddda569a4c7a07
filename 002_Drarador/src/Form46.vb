''' <summary>
''' Builds a ranked report of net profit per material over a chosen date range. Clicking Label3 or
''' Button1 empties the mmprofit and tbalance work tables; mdraw1 then walks every treetable1 row
''' flagged mchek = 1, and mdraw adds at most one mmprofit row per material, while tbalance receives
''' the date range. The mmprofit rows are read back sorted by netpro, numbered by rank in the grid,
''' and written back in that order so Form18 can preview them through Label19. Sales tables are read
''' through CSUD and the work tables through CSQD, and the fields strtdate, enddate, mm and ll3
''' carry state between these calls. Closing the form empties both work tables again.
''' </summary>
Public Class Form46

#Region " طرح الإجمالي "

    '****************************************************

    Dim data_adapter As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Holds the sorted mmprofit result that DisplayResults binds to the grid, so it must be filled
    ''' before DisplayResults runs.
    ''' </summary>
    Dim data_set As New DataSet()
    Dim data_table As System.Data.DataTable
    Dim strSQL As String
    Dim bill, bond As String
    Dim selcon1 As String
    Dim selcon2 As String
    Dim cdat As String
    Dim camount As String
    ''' <summary>
    ''' Range bounds as "yyyy/MM/dd" text, set by Label3_Click and compared as strings against bdate
    ''' in mdraw's query.
    ''' </summary>
    Dim strtdate, enddate As String
    Dim oCmd As System.Data.SqlClient.SqlCommand

    Dim data_row As DataRow
    Dim kl, i As Integer
    ''' <summary>
    ''' mm numbers the mmprofit rows as mdraw inserts them; it is never reset, but Label3_Click
    ''' overwrites these numbers with the rank afterwards.
    ''' </summary>
    Dim matex, mm As Integer
    ''' <summary>
    ''' Running net profit (profit minus discount) of the material mdraw is currently summing; reset
    ''' per material before its rows are read.
    ''' </summary>
    Dim ll3 As Decimal
    Public Declare Auto Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr
    Dim lang As Long

#End Region

    ''' <summary>
    ''' The style's MappingName must equal the bound table's name, or the grid ignores these four
    ''' column styles and shows raw columns.
    ''' </summary>
    Private Sub DisplayResults()
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)
        Dim table_style As DataGridTableStyle = New DataGridTableStyle()
        table_style.MappingName = data_set.Tables(0).TableName
        table_style.BackColor = Color.White
        table_style.AlternatingBackColor = Color.PapayaWhip
        table_style.ForeColor = Color.SaddleBrown
        table_style.GridLineColor = Color.OldLace
        table_style.GridLineStyle = DataGridLineStyle.Solid
        table_style.HeaderBackColor = Color.NavajoWhite
        table_style.HeaderForeColor = Color.SaddleBrown
        table_style.AllowSorting = False
        table_style.RowHeaderWidth = 15

        Dim time_style1 As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        time_style1.MappingName = "bnumber"
        time_style1.HeaderText = "الرقم"
        time_style1.NullText = ""
        time_style1.Width = 70
        table_style.GridColumnStyles.Add(time_style1)

        Dim time_style2 As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        time_style2.MappingName = "material"
        time_style2.HeaderText = "اسم المادة"
        time_style2.NullText = ""
        time_style2.Width = 420
        table_style.GridColumnStyles.Add(time_style2)

        Dim time_style3 As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        time_style3.MappingName = "amount"
        time_style3.HeaderText = "الكمية المباعة"
        time_style3.NullText = ""
        time_style3.Width = 120
        table_style.GridColumnStyles.Add(time_style3)

        Dim time_style4 As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        time_style4.MappingName = "netpro"
        time_style4.HeaderText = "صافي الربح"
        time_style4.NullText = ""
        time_style4.Width = 120
        table_style.GridColumnStyles.Add(time_style4)


        DataGrid1.TableStyles.Add(table_style)

    End Sub

    Private Sub Form46_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim frm1 As New Form1
        Me.BackColor = Color.FromArgb(255, 241, 242, 228)
        frm1 = ActiveForm
        GroupBox1.Top = 0
        GroupBox1.Left = 2
        Top = frm1.Width / 5
        Left = frm1.Height / 2
        Height = 164
        Width = 228
        ' ffdate and new_date are shared values that preset the report range.
        DateTimePicker1.Value = ffdate
        DateTimePicker2.Value = new_date
        oCmd = New System.Data.SqlClient.SqlCommand
        oCmd.Connection = New System.Data.SqlClient.SqlConnection(CSUD)

    End Sub

    ''' <summary>
    ''' Empties the whole table over the CSQD connection; errors are only shown in a message box,
    ''' and the connection is closed either way.
    ''' </summary>
    Sub delet_record(ByVal table_name As String)

        oCmd = New System.Data.SqlClient.SqlCommand
        oCmd.Connection = New System.Data.SqlClient.SqlConnection(CSQD)
        Dim cmdStr As String
        cmdStr = "delete from " & table_name
        Dim c As New SqlClient.SqlCommand(cmdStr, oCmd.Connection)

        Try
            oCmd.Connection.Open()
            c.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row positionally, so the four values must follow the table's column order; they
    ''' are sent as parameters, with Nothing becoming an empty string.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String,
                      ByVal t3 As String, ByVal t4 As String)

        oCmd = New System.Data.SqlClient.SqlCommand
        oCmd.Connection = New System.Data.SqlClient.SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim cmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            cmd.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4)"
            cmd.Parameters.AddWithValue("@t1", If(t1, ""))
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            cmd.Parameters.AddWithValue("@t3", If(t3, ""))
            cmd.Parameters.AddWithValue("@t4", If(t4, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Nine-value form of insert_record, used for the single tbalance row that carries the report's
    ''' date range in its fifth and sixth columns.
    ''' </summary>
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String,
                     ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)

        oCmd = New System.Data.SqlClient.SqlCommand
        oCmd.Connection = New System.Data.SqlClient.SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim cmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            cmd.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9)"
            cmd.Parameters.AddWithValue("@t1", If(t1, ""))
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            cmd.Parameters.AddWithValue("@t3", If(t3, ""))
            cmd.Parameters.AddWithValue("@t4", If(t4, ""))
            cmd.Parameters.AddWithValue("@t5", If(t5, ""))
            cmd.Parameters.AddWithValue("@t6", If(t6, ""))
            cmd.Parameters.AddWithValue("@t7", If(t7, ""))
            cmd.Parameters.AddWithValue("@t8", If(t8, ""))
            cmd.Parameters.AddWithValue("@t9", If(t9, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Sub mdraw(ByVal mat As String)
        Dim iorder As Long
        Dim strcon5 As String
        Dim card As String
        Dim imaterial As String
        Dim taccount, maccount As String
        Dim mcom, cdebit As String
        Dim m As Integer
        Dim l As Integer
        Dim report As Integer
        Dim data_table1 As System.Data.DataTable
        Dim data_row1 As DataRow
        Dim ckind As String
        Dim kk, noitem As Integer
        Dim a_in, a_out As Decimal
        Dim l1 As Decimal
        Dim round As Long
        Dim ill, ill1 As Decimal
        ill1 = 0
        Dim s As String
        Dim ll1, ll2 As Decimal


        Dim data_set1 As New DataSet
        ' Modify_table is applied three times in a row to derive the name of the sales table
        ' queried below.
        mcom = Modify_table(mat)
        mcom = Modify_table(mcom)
        mcom = Modify_table(mcom)
        ' AND binds tighter than OR, so this keeps rows that are either credit sales or cash
        ' sales, each with bdate inside the inclusive range, ordered by carde.
        strSQL = "select * from " & mcom & " where bkind = 'مبيع آجل' and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "'or bkind = 'مبيع نقدي' and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "'order by carde"
        data_adapter = New System.Data.SqlClient.SqlDataAdapter(strSQL, CSUD)
        data_set1 = New DataSet
        data_adapter.Fill(data_set1)
        data_table = data_set1.Tables(0)
        m = data_set1.Tables(0).Rows.Count - 1
        If m >= 0 Then
            ll3 = 0
            For l = 0 To m
                data_row = data_set1.Tables(0).Rows(l)
                ' Net profit per row; for rows with profit 100 and discount 10, then profit 50 and
                ' discount 0, ll3 ends at 140.
                ill = data_row.Item("profit") - data_row.Item("discount")

                ll3 = ll3 + ill
                a_in = a_in + data_row.Item("a_in")
                a_out = a_out + data_row.Item("a_out")
            Next
            ' l1 captures the sold quantity inside the range now, because the loop below keeps
            ' adding the table's rows of every date to a_out.
            l1 = a_out

            strSQL = "select * from " & mcom
            data_adapter = New System.Data.SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_set1 = New DataSet
            data_adapter.Fill(data_set1)
            data_table = data_set1.Tables(0)
            m = data_set1.Tables(0).Rows.Count - 1
            If m >= 0 Then
                For l = 0 To m
                    data_row = data_set1.Tables(0).Rows(l)
                    a_in = a_in + data_row.Item("a_in")
                    a_out = a_out + data_row.Item("a_out")
                Next



                ' A material with no quantity sold in the range gets no row; with a_out values 3
                ' and 2 the row inserted is (mm, mat, 5, 140).
                If l1 <> 0 Then
                    mm = mm + 1
                    If ll3 <> 0 Then
                        ' count is a shared format string; Format returns text that is converted
                        ' back to Decimal, so ll3 is rounded to that pattern before insertion.
                        ll3 = Format(ll3, count)
                    End If

                    insert_record("mmprofit", mm, mat, l1, ll3)

                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Feeds each flagged treetable1 entry's mcom value to mdraw; the order of rows here only
    ''' affects the provisional mm numbering.
    ''' </summary>
    Sub mdraw1()

        Dim l As Integer
        Dim m As Decimal
        Dim data_table1 As System.Data.DataTable
        Dim data_row1 As DataRow
        Dim data_set1 As New DataSet
        Dim mat As Decimal
        strSQL = "select * from treetable1 where mchek = 1 "
        data_adapter = New System.Data.SqlClient.SqlDataAdapter(strSQL, CSUD)
        data_set1 = New DataSet
        data_adapter.Fill(data_set1)
        data_table = data_set1.Tables(0)

        For l = 0 To data_set1.Tables(0).Rows.Count - 1
            data_row1 = data_set1.Tables(0).Rows(l)
            mdraw(data_row1.Item("mcom"))
        Next
    End Sub


    ''' <summary>
    ''' Main report run: set dates, rebuild work tables, rank, display. The steps must stay in this
    ''' order because mdraw reads strtdate and enddate.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        Cursor = Cursors.WaitCursor
        ' When ummprofp is 0 the preview link Label19 is disabled.
        If ummprofp = 0 Then
            Label19.Enabled = False
        End If

        ' This pattern keeps year, month and day at fixed widths so string comparison in the SQL
        ' orders dates correctly.
        strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")

        Label16.Text = strtdate
        Label18.Text = enddate

        ' Both work tables are cleared first so rows from an earlier run are not mixed into this
        ' one.
        delet_record("mmprofit")
        delet_record("tbalance")
        mdraw1()
        insert_record1("tbalance", " ", " ", "", "", strtdate, enddate, " ", " ", " ")


        ' Ordering by length first places longer values ahead: "1200.00" has 7 characters and
        ' comes before "950.00" with 6, where a plain text order would put "950.00" first.
        strSQL = "select * from mmprofit order by len(netpro) desc, netpro desc"
        data_adapter = New System.Data.SqlClient.SqlDataAdapter(strSQL, CSQD)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        data_table = data_set.Tables(0)
        Dim v As Integer
        v = data_set.Tables(0).Rows.Count - 1
        DisplayResults()

        DataGrid1.DataSource = data_set.Tables(0)


        GroupBox1.Visible = False
        DataGrid1.Visible = True
        ' Replaces the provisional mm numbers with the rank 1, 2, 3… in sorted order, writing into
        ' the bound DataTable through the grid.
        For i = 0 To v
            DataGrid1(i, 0) = i + 1
        Next i

        ' mmprofit is emptied and refilled from the grid so the stored rows carry the rank numbers
        ' in ranked order.
        delet_record("mmprofit")

        For i = 0 To v
            ' Columns 0 to 3 are taken from the grid in the DisplayResults column order: number,
            ' material, amount, net profit.
            insert_record("mmprofit", DataGrid1(i, 0), DataGrid1(i, 1), DataGrid1(i, 2), DataGrid1(i, 3))
        Next i

        ' The small dialog layout set in Form46_Load is enlarged to show the full grid.
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        MaximizeBox = True
        WindowState = FormWindowState.Maximized
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs on every close, including through Label4 and Button2, so the work tables never outlive
    ''' the form.
    ''' </summary>
    Private Sub Form46_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        delet_record("mmprofit")
        delet_record("tbalance")
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        Close()

    End Sub

    ''' <summary>
    ''' Hover effect: Label5_MouseMove first resets both labels to regular 13 point, then this label
    ''' is enlarged and underlined.
    ''' </summary>
    Private Sub Label3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseMove
        Label5_MouseMove(sender, e)
        Label3.Font = New Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label4.MouseMove
        Label5_MouseMove(sender, e)
        Label4.Font = New Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Label5's handler resets the other labels' fonts when the pointer moves over it.
    ''' </summary>
    Private Sub Label5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label5.MouseMove
        Label3.Font = New Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)
        Label4.Font = New Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' The buttons only forward to the label handlers so both routes run the same code.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Label3_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Label4_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The handlers ignore their event arguments, so the unassigned e1 is passed just to reuse the
    ''' hover styling for keyboard focus.
    ''' </summary>
    Private Sub Button1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs
        Label5_MouseMove(sender, e1)
        Label3_MouseMove(sender, e1)
    End Sub

    Private Sub Button1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs
        Label3_MouseMove(sender, e1)
    End Sub

    Private Sub Button2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs
        Label5_MouseMove(sender, e1)
        Label4_MouseMove(sender, e1)
    End Sub

    Private Sub Button2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs
        Label4_MouseMove(sender, e1)
    End Sub

    '**********************************************************************************

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click
        ' bond_kind is set to the work table name before Form18 is shown, under the title for
        ' previewing the most profitable materials.
        Dim frmst As Form18
        frmst = New Form18
        bond_kind = "mmprofit"
        frmst.Text = "معاينة المواد الأكثر ربحاً"
        frmst.Show()
    End Sub

    ''' <summary>
    ''' Label20's handler is called first to reset Label19, then Label19 gets the underlined hover
    ''' style.
    ''' </summary>
    Private Sub Label19_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label19.MouseMove
        Label20_MouseMove(sender, e)
        Label19.Font = New Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Restores Label19 to bold 14 point without the underline.
    ''' </summary>
    Private Sub Label20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseMove
        Label19.Font = New Drawing.Font("Traditional Arabic", 14, FontStyle.Bold)
    End Sub

End Class
