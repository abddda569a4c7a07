Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads invoice TextBox4 of the branch in ToolStripComboBox1 from bill2 (the POS rows,
    ''' bill31 = 2), putting back each field where saave took it from: the header from the last
    ''' row, one grid line per row with its unit lists. An unknown number starts a new invoice
    ''' (Label35). The invoice shown is then an old one (Stattt "O").
    ''' </summary>
    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        Try
            If Val(TextBox4.Text.Trim) < 1 Then Exit Sub
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from bill2 where bnumber = @bnumber and bill40 = @bill40 and bill31 = '2' order by serial", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(Val(TextBox4.Text.Trim)))
            da.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text.Trim)
            da.Fill(ds)
            Dim kk As Integer = ds.Tables(0).Rows.Count - 1
            If kk < 0 Then
                Label35_Click(sender, e)
                Exit Sub
            End If
            Dim r As DataRow = ds.Tables(0).Rows(kk)
            Stattt = "O"
            now_number_bill67 = Val(r("bnumber"))
            TextBox4.Text = now_number_bill67
            DateTimePicker1.Text = r("bdate").ToString
            ToolStripLabel3.Text = r("bname").ToString
            ComboBox3.Text = r("sum1").ToString
            TextBox3.Text = r("amo2").ToString
            ToolStripComboBox6.Text = r("amo4").ToString
            Label53.Text = r("amo5").ToString
            Label17.Text = r("ppu5").ToString
            ToolStripComboBox4.Text = r("s_house").ToString
            Label13.Text = r("price").ToString
            TextBox2.Text = r("fdiscount").ToString
            ComboBox18.Text = r("opp_aco").ToString
            ToolStripComboBox3.Text = r("agent").ToString
            Label3.Text = r("bill1").ToString
            Label18.Text = r("bill3").ToString
            TextBox9.Text = r("bill22").ToString
            ToolStripComboBox5.Text = r("bill25").ToString
            TextBox5.Text = r("bill32").ToString
            Label20.Text = r("bill33").ToString
            ToolStripComboBox2.Text = r("bill56").ToString
            TextBox6.Text = r("bill58").ToString
            TextBox7.Text = r("bill59").ToString
            TextBox22.Text = r("bill69").ToString
            TextBox25.Text = r("bill70").ToString
            TextBox24.Text = r("bill73").ToString
            TextBox27.Text = r("bill74").ToString
            TextBox26.Text = r("bill77").ToString
            TextBox29.Text = r("bill78").ToString
            ButtonX1.Text = r("bill84").ToString
            TextBox8.Text = r("bill92").ToString
            Label42.Text = r("bill94").ToString
            TextBox10.Text = r("bill96").ToString
            Label49.Text = r("bill112").ToString
            Label63.Text = r("bill118").ToString
            Label65.Text = r("bill119").ToString
            Label67.Text = r("bill120").ToString
            Label66.Text = r("bill121").ToString
            Label74.Text = r("bill122").ToString
            Label98.Text = r("bill142").ToString
            DataGridView1.Rows.Clear()
            DataGridView1.Rows.Add(kk + 2)
            For i As Integer = 0 To kk
                r = ds.Tables(0).Rows(i)
                Dim u1 As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column4")
                Dim u2 As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column19")
                Dim dsm As New DataSet
                Dim dam As New SqlDataAdapter("select * from treetable1 where mnumber = @m or trem10 = @m or trem11 = @m", CSUD)
                dam.SelectCommand.Parameters.AddWithValue("@m", r("amo1").ToString)
                dam.Fill(dsm)
                If dsm.Tables(0).Rows.Count > 0 Then
                    Dim m As DataRow = dsm.Tables(0).Rows(dsm.Tables(0).Rows.Count - 1)
                    u1.Items.Clear()
                    u1.Items.Add(m("unite1")) : u1.Items.Add(m("unite2")) : u1.Items.Add(m("unite3"))
                    u2.Items.Clear()
                    u2.Items.Add(m("trem25")) : u2.Items.Add(m("trem28")) : u2.Items.Add(m("trem29"))
                End If
                With DataGridView1.Rows(i)
                    .Cells("Column1").Value = r("amo1").ToString
                    .Cells("Column2").Value = r("ppu1").ToString
                    .Cells("Column12").Value = r("sum2").ToString
                    .Cells("Column13").Value = r("amo3").ToString
                    .Cells("Column9").Value = r("sum3").ToString
                    .Cells("Column16").Value = r("sum4").ToString
                    .Cells("Column7").Value = r("ppu").ToString
                    .Cells("Column8").Value = r("discount").ToString
                    .Cells("Column10").Value = r("msum").ToString
                    .Cells("Column3").Value = r("amo").ToString
                    .Cells("Column4").Value = r("unite").ToString
                    .Cells("Column17").Value = r("v_end").ToString
                    .Cells("Column21").Value = r("bill2").ToString
                    .Cells("Column15").Value = r("bill12").ToString
                    .Cells("Column19").Value = r("bill27").ToString
                    .Cells("Column18").Value = r("bill55").ToString
                    .Cells("Column5").Value = r("bill80").ToString
                    .Cells("Column6").Value = r("bill81").ToString
                    .Cells("Column11").Value = r("bill82").ToString
                    .Cells("Column20").Value = r("bill98").ToString
                    .Cells("Column22").Value = r("bill99").ToString
                    .Cells("Column23").Value = r("bill100").ToString
                    .Cells("Column24").Value = r("bill140").ToString
                    .Cells("Column29").Value = r("bill141").ToString
                    .Cells("Column60").Value = r("bill149").ToString
                End With
            Next
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ' The totals and the change are worked out on the loaded lines, as a new bill's are.
            tut()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4389")
        End Try
    End Sub

    ''' <summary>
    ''' new_number is one above the highest number of table_name (bnumber), or 1 for an empty
    ''' table; the numbers are stored through Modify_num, so the text order is the number order.
    ''' </summary>
    Sub get_number(ByVal table_name As String)
        Try
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select top 1 * from " & table_name & " order by bnumber DESC", CSUD)
            da.Fill(ds)
            If ds.Tables(0).Rows.Count = 0 Then
                new_number = 1
            Else
                new_number = Val(ds.Tables(0).Rows(0)("bnumber")) + 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2193")
        End Try
    End Sub

    ''' <summary>
    ''' cost is the item's latest average cost (mmed of its last movement) and d_price its sale
    ''' price for price tier t2 (0 to 5 read pro6 down to pro1): the tier itself, or with pricing
    ''' "1" that percentage over the cost, as the item card sets it.
    ''' </summary>
    Sub get_price(ByVal t1 As String, ByVal t2 As String)
        Try
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from treetable1 where mname = @t1 ", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            da.Fill(ds)
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub
            Dim r As DataRow = ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1)
            Dim tb As String = Modify_table(Modify_table(Modify_table(r("mcom"))))
            Dim ds2 As New DataSet
            Dim da2 As New SqlDataAdapter("select * from " & tb & " order by bdate,orderz", CSUD)
            da2.Fill(ds2)
            If ds2.Tables(0).Rows.Count = 0 Then
                cost = 0
            Else
                cost = Val(ds2.Tables(0).Rows(ds2.Tables(0).Rows.Count - 1)("mmed").ToString)
            End If
            Dim tier As Integer = Val(t2)
            If tier < 0 Or tier > 5 Then tier = 0
            Dim p As Decimal = Val(r("pro" & (6 - tier)).ToString)
            If r("pricing").ToString = "1" Then
                If cost > 0 Then
                    d_price = cost + ((cost * p) / 100)
                Else
                    d_price = 0
                End If
            Else
                d_price = p
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2055")
        End Try
    End Sub

    ''' <summary>
    ''' The currencies for ComboBox3, showing the default one (bas61, else the local bas42).
    ''' </summary>
    Sub lode_comb3()
        Try
            ComboBox3.Items.Clear()
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from currency ", CSUD)
            da.Fill(ds)
            For Each r As DataRow In ds.Tables(0).Rows
                ComboBox3.Items.Add(r("cname"))
            Next
            If bas61 = "" Then
                ComboBox3.Text = bas42
            Else
                ComboBox3.Text = bas61
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2489")
        End Try
    End Sub

    ''' <summary>
    ''' The clock of the screen (Label11); its TextChanged keeps a new invoice's date and time.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Label11.Text = Format(Now, "hh:mm:ss tt")
    End Sub

    ''' <summary>
    ''' The plain department ticket (bas585 "" or "1"; PrintDocument8 is the framed one): the
    ''' order number, then each item of department depr_i1 with its quantity, from the open table's
    ''' last batch or from the saved invoice bill_num1.
    ''' </summary>
    Private Sub PrintDocument3_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument3.PrintPage
        Try
            Dim graphic As System.Drawing.Graphics = e.Graphics
            graphic.PageUnit = GraphicsUnit.Millimeter
            Dim sql As String
            If opeen_table = "open" Then
                sql = "select * from drarador47 where taa33 = @taa33 and taa24 = @taa24 and taa15 = @taa15 and taa25 = @taa25"
            Else
                sql = "select * from bill2 where bnumber = @bnumber and bill80 = @bill80 and bill31 = 2 and bill40=@bill40 "
            End If
            Dim da As New SqlDataAdapter(sql, CSUD)
            If opeen_table = "open" Then
                da.SelectCommand.Parameters.AddWithValue("@taa33", ToolStripComboBox1.Text.Trim)
                da.SelectCommand.Parameters.AddWithValue("@taa24", Label42.Text)
                da.SelectCommand.Parameters.AddWithValue("@taa15", If(depr_i1, ""))
                da.SelectCommand.Parameters.AddWithValue("@taa25", If(order_t1, ""))
            Else
                da.SelectCommand.Parameters.AddWithValue("@bnumber", If(bill_num1, ""))
                da.SelectCommand.Parameters.AddWithValue("@bill80", If(depr_i1, ""))
                da.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
            End If
            Dim ds As New DataSet
            da.Fill(ds)
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub
            Dim open As Boolean = (opeen_table = "open")
            Dim last As DataRow = ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1)
            Dim big As New Font("Arial", 16, FontStyle.Bold, GraphicsUnit.Point)
            Dim small As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
            Dim center As New StringFormat()
            center.Alignment = StringAlignment.Center
            Dim y As Single = 1
            graphic.DrawString("Order  " & If(open, last("taa23").ToString, CStr(Val(last("bill83").ToString))) & "   طلب", big, Brushes.Black, New RectangleF(2, y, 66, 9), center)
            y += 10
            graphic.DrawString(depr_i2 & "   " & Format(Now, "yyyy/MM/dd hh:mm tt"), small, Brushes.Black, New RectangleF(2, y, 66, 6), center)
            y += 7
            For Each r As DataRow In ds.Tables(0).Rows
                Dim qty As String = If(open, r("taa05").ToString, r("amo").ToString)
                Dim item As String = If(open, r("taa03").ToString, r("ppu1").ToString)
                graphic.DrawString(qty, small, Brushes.Black, New RectangleF(2, y, 12, 6))
                graphic.DrawString(item, small, Brushes.Black, New RectangleF(14, y, 54, 6))
                y += 6
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4390")
        End Try
    End Sub
    ''' <summary>
    ''' Numbers the lines an open table sends to the kitchen (drarador47): order_t1 is the next
    ''' batch of table t2 in branch t3, so the tickets print only the lines just added, and
    ''' order_t is the table's order number, kept while the table stays open and the next one
    ''' for a newly opened table.
    ''' </summary>
    Sub get_number_t(ByVal table_name As String, ByVal t2 As String, ByVal t3 As String)
        Try
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from " & table_name & " where taa24 = @taa24 and taa33 = @taa33", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@taa24", If(t2, ""))
            da.SelectCommand.Parameters.AddWithValue("@taa33", If(t3, ""))
            da.Fill(ds)
            Dim batch As Integer = 0
            For Each r As DataRow In ds.Tables(0).Rows
                If Val(r("taa25").ToString) > batch Then batch = Val(r("taa25").ToString)
            Next
            order_t1 = CStr(batch + 1)
            If ds.Tables(0).Rows.Count > 0 Then
                order_t = ds.Tables(0).Rows(0)("taa23").ToString
            Else
                Dim ds2 As New DataSet
                Dim da2 As New SqlDataAdapter("select * from " & table_name & " where taa33 = @taa33", CSUD)
                da2.SelectCommand.Parameters.AddWithValue("@taa33", If(t3, ""))
                da2.Fill(ds2)
                Dim top As Integer = 0
                For Each r As DataRow In ds2.Tables(0).Rows
                    If Val(r("taa23").ToString) > top Then top = Val(r("taa23").ToString)
                Next
                order_t = CStr(top + 1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2194")
        End Try
    End Sub
    ''' <summary>
    ''' The sales agents of the current branch (or of every branch) for ToolStripComboBox3, as the
    ''' sales invoice's Lode_comb20 lists them.
    ''' </summary>
    Public Sub ToolStripCombo3()
        Try
            ToolStripComboBox3.Items.Clear()
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from employee where taa82 = @taa82 and agent = '1' or taa82 ='كل الفروع' and agent = '1' or taa82 ='' and agent = '1' ", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@taa82", If(reselbox, ""))
            da.Fill(ds)
            For ii As Integer = 0 To ds.Tables(0).Rows.Count - 1
                If ii = 0 Then ToolStripComboBox3.Items.Add("")
                ToolStripComboBox3.Items.Add(ds.Tables(0).Rows(ii)("ename"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2491")
        End Try
    End Sub
End Class
