' Form80 is an invoice form built around DataGridView1, where each row carries a quantity in
' Column2, a price in Column4 and an amount in Column5. A search panel (GroupBox3) lists active
' items from treetable1 as the user types in TextBox10. Showing the panel loads its group filter
' into ComboBox5. Button2 keeps a typed item name in Column7 only when it matches exactly one
' item. Refdata recomputes row amounts and totals. ToolStripButton2 runs Refdata, checks the cost
' centre and two accounts, then calls Save_a or Upd_a according to now_ivoic_bill, while prossss1
' blocks ToolStripButton5 from closing the form.
Imports System.Data.SqlClient
Partial Public Class Form80
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adapter, query and last-row index (count minus one) reused by both account lookups in the
    ''' save handler.
    ''' </summary>
    Public data_adapter21 As SqlDataAdapter
    Public data_row1 As DataRow
    Public strSQL21 As String
    ''' <summary>
    ''' Query and last-row index for the group list loaded when GroupBox3 is shown.
    ''' </summary>
    Public strSQL1 As String
    Public kk21 As Integer
    Public kk1 As Integer
    Public d_gru As String
    Public f_name As String
    ''' <summary>
    ''' Grand total of Column5 across all counted rows, rebuilt from zero by each Refdata call.
    ''' </summary>
    Public tot1 As Decimal
    ''' <summary>
    ''' Used as Refdata's row index, so after a call it holds the last index it visited.
    ''' </summary>
    Public li1 As Integer

    ''' <summary>
    ''' Results of running Modify_table three times over the ComboBox4 and ComboBox7 texts during
    ''' save.
    ''' </summary>
    Dim mony1, name1 As String
    ''' <summary>
    ''' Amount of the row Refdata is currently working on: quantity times price, rounded with
    ''' countn.
    ''' </summary>
    Public tot_ag As Decimal

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to them.
    ''' </summary>
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        GroupBox3.Visible = False
        DataGridView1.Enabled = True
        lap1 = 0
        ' The item name typed into Column7 of the row being edited is checked against active
        ' (mchek = 1) items.
        f_name = DataGridView1.Rows(mow_data1_row).Cells("Column7").Value
        strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname "
        data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
        data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
        data_set11 = New DataSet
        data_adapter11.Fill(data_set11)
        ' Holds the row count minus one, so it is 0 only for exactly one match. No match (-1) and
        ' several matches both clear the cell and send focus back to column 0 of that row.
        kk11 = data_set11.Tables(0).Rows.Count - 1
        If kk11 <> 0 Then
            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = ""
            DataGridView1.Select()
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(0)
        End If

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' prossss1 is 1 while a save is running, and then the close request is ignored.
        If prossss1 <> 1 Then
            Close()
        End If
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged

        Try
            Dim colom1 As Integer
            If GroupBox3.Visible = True Then

                d_gru = ComboBox5.Text.Trim

                u_name = TextBox10.Text.Trim
                ' One-character input clears the list without querying. Any length check added
                ' later must still come before the query.
                If u_name.Length < 2 Then
                    ListView1.Items.Clear()
                    Exit Sub
                End If
                If ttranim1 = "rr" And u_name = "0" Or ttranim1 = "rr" And u_name = "1" Then
                    Exit Sub

                End If
                ' CheckBox5 switches between prefix matching (term followed by %) and contains
                ' matching (% on both sides). Each mode searches mname, mnumber, trem10 and
                ' trem11, restricted to mchek = 1.
                If CheckBox5.Checked = True Then
                    ' A blank or " " group entry trims to empty and drops the mprime filter. Both
                    ' parameters are still added below, because SQL Server accepts parameters the
                    ' text does not use.
                    If ComboBox5.Text.Trim = "" Then

                        strSQL11 = "select * from treetable1 where mchek = 1 and mname like @uname + '%' or mchek = 1 and mnumber like @uname + '%' or mchek = 1 and trem10 like @uname + '%' or mchek = 1 and trem11 like @uname + '%' order by mfraction"
                    Else
                        strSQL11 = "select * from treetable1 where mchek = 1 and mprime = @dgru and mname like @uname + '%' or mchek = 1 and mprime = @dgru and mnumber like @uname + '%' or mchek = 1 and mprime = @dgru and trem10 like @uname + '%' or mchek = 1 and mprime = @dgru and trem11 like @uname + '%' order by mfraction"

                    End If


                Else
                    If ComboBox5.Text.Trim = "" Then

                        strSQL11 = "select * from treetable1 where mchek = 1 and mname like '%' + @uname + '%' or mchek = 1 and mnumber like '%' + @uname + '%' or mchek = 1 and trem10 like '%' + @uname + '%' or mchek = 1 and trem11 like '%' + @uname + '%' order by mfraction"
                    Else
                        strSQL11 = "select * from treetable1 where mchek = 1 and mprime = @dgru and mname like '%' + @uname + '%' or mchek = 1 and mprime = @dgru and mnumber like '%' + @uname + '%' or mchek = 1 and mprime = @dgru and trem10 like '%' + @uname + '%' or mchek = 1 and mprime = @dgru and trem11 like '%' + @uname + '%' order by mfraction"

                    End If
                End If
                data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@uname", u_name)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@dgru", d_gru)
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                kk11 = data_set11.Tables(0).Rows.Count - 1
                ListView1.Items.Clear()
                ' kk11 is count minus one, so an empty result gives -1 and the loop body does not
                ' run. Column 0 shows the 1-based position of each row.
                For i = 0 To kk11
                    data_row11 = data_set11.Tables(0).Rows(i)
                    Item = ListView1.Items.Add(i + 1)
                    Item.SubItems.Add(data_row11("mname"))
                    Item.SubItems.Add(data_row11("unite1"))
                    Item.SubItems.Add(data_row11("mnumber"))
                    Item.SubItems.Add(data_row11("unite2"))
                    Item.SubItems.Add(data_row11("trem10"))
                    Item.SubItems.Add(data_row11("unite3"))
                    Item.SubItems.Add(data_row11("trem11"))

                Next
                Label31.Text = kk11 + 1
            End If

            ' Stripes the list with alternating colours, starting light blue. This runs even when
            ' GroupBox3 is hidden. Colouring errors are swallowed so they never raise the A2188
            ' message.
            colom1 = 1
            Try
                For t1 = 0 To ListView1.Items.Count - 1


                    If colom1 = 1 Then
                        ListView1.Items(t1).BackColor = Color.LightBlue

                        colom1 = 2
                    ElseIf colom1 = 2 Then

                        ListView1.Items(t1).BackColor = Color.White
                        colom1 = 1
                    End If

                Next

                colom1 = 1
            Catch ex As Exception

            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2188")
        End Try
    End Sub

    Private Sub GroupBox3_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox3.VisibleChanged
        Try
            If GroupBox3.Visible = True Then

                ' The list is cleared first, so when no group rows (mchek = 3) exist the combo
                ' stays empty.
                ComboBox5.Items.Clear()
                strSQL1 = "select * from treetable1 where mchek = 3 order by mfraction asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter2.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 < 0 Then
                    Exit Sub

                End If

                ' The leading " " entry lets the user pick "all groups", because it trims to an
                ' empty string in the search handler.
                ComboBox5.Items.Add(" ")
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ComboBox5.Items.Add(data_row1("mcom"))
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2189")
        End Try
    End Sub
    Sub Lap_datagridveiw1()
        Dim t_aagg As String
        Dim dd_aagg As String
        Try


            ' cr11 ends as the index of the last row in the unbroken block of rows from the top
            ' that have column 0 or column 1 filled. For example, rows 0 and 1 filled and row 2
            ' blank give cr11 = 1.
            cr11 = -1

            ' The loop never reaches its bound. It ends at the first row with both cells empty, or
            ' when Rows(row1) throws past the last row and the empty Catch keeps the count
            ' reached. A Nothing cell compares equal to "" in VB, so it counts as empty.
            For row1 As Integer = 0 To 10000000
                dd_aagg = DataGridView1.Rows(row1).Cells(0).Value
                t_aagg = DataGridView1.Rows(row1).Cells(1).Value
                If dd_aagg <> "" Or t_aagg <> "" Then
                    cr11 = cr11 + 1
                    Continue For
                End If
                Exit For
            Next
        Catch ex As Exception

        End Try
    End Sub
    Public Sub Refdata()
        Dim xx1, xx2, dd1 As Decimal

        Lap_datagridveiw1()
        tot1 = 0.0
        dd1 = 0

        ' Only rows 0 to cr11 are summed, so rows after the first blank row are left out of every
        ' total.
        For li1 = 0 To cr11
            xx1 = Val(DataGridView1.Rows(li1).Cells("Column2").Value)
            ' A quantity of zero, a negative quantity or non-numeric text becomes 1 and is written
            ' back. For example, quantity "0" with price "2.5" gives Column5 = 2.5.
            If xx1 <= 0.0 Then
                xx1 = 1
            End If
            DataGridView1.Rows(li1).Cells("Column2").Value = xx1
            xx2 = Val(DataGridView1.Rows(li1).Cells("Column4").Value)

            ' Writing Val's result back turns price text into a number, so "abc" becomes 0.
            DataGridView1.Rows(li1).Cells("Column4").Value = xx2
            ' dd1 adds up the quantities shown in Label216, while tot1 adds up the rounded Column5
            ' amounts.
            dd1 = dd1 + Val(DataGridView1.Rows(li1).Cells("Column2").Value)
            tot_ag = Val(DataGridView1.Rows(li1).Cells("Column2").Value) * Val(DataGridView1.Rows(li1).Cells("Column4").Value)
            tot_ag = CDbl(tot_ag.ToString(countn))
            DataGridView1.Rows(li1).Cells("Column5").Value = tot_ag

            tot1 = tot1 + Val(DataGridView1.Rows(li1).Cells("Column5").Value)

        Next
        Label48.Text = cr11 + 1
        Label216.Text = dd1

        If tot1 <> 0.0 Then

            ' Format returns a string that is converted back to Decimal on assignment, which
            ' rounds the total according to the count format.
            tot1 = Format(tot1, count)


        Else

            tot1 = 0.0
        End If
        Label22.Text = tot1




    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            prossss1 = 1

            ' EndEdit commits the cell still being edited, so Refdata includes its value.
            DataGridView1.EndEdit()
            Refdata()
            If demo1 = 1 Then
                ' In demo mode, when c_dem leaves tajw as "d", saving stops, both save buttons are
                ' disabled and GroupBox23 is shown.
                c_dem("bill5")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    Exit Sub
                End If
            End If

            strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' A match with mklfa8 = 0 means the name in ComboBox19 is a main cost centre. The save
            ' is refused with a request to choose a sub cost centre.
            If kk2 >= 0 Then

                MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            Mklfa()
            mony1 = Modify_table(ComboBox4.Text.Trim)
            mony1 = Modify_table(mony1)
            mony1 = Modify_table(mony1)
            Try
                ' The ComboBox4 account must exist with cchek 0 or 1. A missing account and a
                ' query error both show the same message about checking the invoice's capital
                ' account.
                strSQL21 = "select * from treetable where acom = @acom and cchek = '1' or acom = @acom and cchek ='0' "
                data_adapter21 = New SqlClient.SqlDataAdapter(strSQL21, CSUD)
                data_adapter21.SelectCommand.Parameters.AddWithValue("@acom", ComboBox4.Text.Trim)
                data_set21 = New DataSet
                data_adapter21.Fill(data_set21)
                kk21 = data_set21.Tables(0).Rows.Count - 1
                If kk21 < 0 Then
                    MsgBox("الرجا التحقق من حساب رأس المال للفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("الرجا التحقق من حساب رأس المال للفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End Try

            name1 = Modify_table(ComboBox7.Text.Trim)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            Try
                ' The same check is made for the ComboBox7 account, and its message asks the user
                ' to verify the opening stock account.
                strSQL21 = "select * from treetable where acom = @acom and cchek = '1' or acom = @acom and cchek ='0' "
                data_adapter21 = New SqlClient.SqlDataAdapter(strSQL21, CSUD)
                data_adapter21.SelectCommand.Parameters.AddWithValue("@acom", ComboBox7.Text.Trim)
                data_set21 = New DataSet
                data_adapter21.Fill(data_set21)
                kk21 = data_set21.Tables(0).Rows.Count - 1
                If kk21 < 0 Then
                    MsgBox("الرجا التحقق من حساب بضاعة أول المدة ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("الرجا التحقق من حساب بضاعة أول المدة ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End Try
            ' When up_inv_80 is 2 the save goes ahead without asking for confirmation.
            If up_inv_80 <> 2 Then
                If MessageBox.Show("هل تريد حفظ الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If
            Cursor = Cursors.WaitCursor

            If now_ivoic_bill = "n" Then
                Call Save_a()


                ' prossss1 is cleared here, before ToolStripButton1_Click runs after a new invoice
                ' is saved, instead of waiting for the Finally block.
                prossss1 = 0

                Call ToolStripButton1_Click(sender, e)


            ElseIf now_ivoic_bill = "o" Then
                Call Upd_a()

            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2192")
            Exit Sub
        Finally

            prossss1 = 0
            Cursor = Cursors.Default
            ProgressBar1.Value = 0
            Label7.Text = ""
        End Try
    End Sub
End Class
