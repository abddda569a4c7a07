' Sets up four DataGridViews for entry and looks up a price for a name from SQL Server.
' cler_datagrid rebuilds each grid with blank rows, shades and numbers them through
' coloring_rows_DataGridView and AutoNumberDataGridRows, and fills two combo columns with names
' from stores1. get_price reads one treetable1 record, then the table that record names, and
' leaves its result in the shared d_price (and the latest mmed in cost), chosen by bas3 and
' data_row11's pricing flag. ListView1 keys and double-clicks forward to Button1_Click or
' Button2_Click, and both ComboBox5 and TextBox10 changes end in Process1_Exited.
Imports System.Data.SqlClient
Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancels the pick: hides GroupBox3, resets the form-level lap1, blanks columns 0 and 1 of row
    ''' mow_data1_row and puts the cursor back on column 1 of that row. Focus() moves focus to the
    ''' page and returns whether that worked, so TabPage1 is tried first and DataGridView4 is only
    ''' reset when TabPage1 refuses focus; mow_data1_row must be a valid row index or the indexers
    ''' throw.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.GroupBox3.Visible = False
        lap1 = 0
        If TabPage1.Focus = True Then
            DataGridView1(1, mow_data1_row).Value = "" : DataGridView1(0, mow_data1_row).Value = ""
            DataGridView1.Enabled = True : DataGridView1.Select() : DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(1)
        Else
            If TabPage4.Focus = True Then
                DataGridView4(1, mow_data1_row).Value = "" : DataGridView4(0, mow_data1_row).Value = ""
                DataGridView4.Enabled = True : DataGridView4.Select() : DataGridView4.CurrentCell = DataGridView4.Rows(mow_data1_row).Cells(1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shades rows alternately, Lavender on even indexes and Ivory on odd ones; for 4 rows the
    ''' colours run Lavender, Ivory, Lavender, Ivory.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim ii As Integer
        ' Local lap1 hides the form-level lap1 that Button2_Click resets, so shading never changes
        ' that field.
        Dim lap1 As Integer
        Try
            For ii = 0 To dgv.Rows.Count - 1
                ' For an Integer, Nothing is 0, so this branch matches only the first row and
                ' starts the pattern with lap1 = 1.
                If ii = Nothing Then
                    dgv.Rows(ii).DefaultCellStyle.BackColor = Color.Lavender : lap1 = 1
                Else
                    ' lap1 flips between 1 and 0 after each row, which is what makes the colours
                    ' alternate.
                    If lap1 = 1 Then
                        dgv.Rows(ii).DefaultCellStyle.BackColor = Color.Ivory : lap1 = Nothing
                    Else
                        dgv.Rows(ii).DefaultCellStyle.BackColor = Color.Lavender : lap1 = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 ... into the row headers of dgv, skipping the new-row placeholder so it never
    ''' gets a number; 100 added rows get headers 1 to 100.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            ' All four grids get a 60-pixel header column whichever grid is passed, leaving room
            ' for three-digit row numbers.
            Me.DataGridView1.RowHeadersWidth = 60 : Me.DataGridView2.RowHeadersWidth = 60 : Me.DataGridView3.RowHeadersWidth = 60
            Me.DataGridView4.RowHeadersWidth = 60
            Dim N As Integer = 1
            For Each dgr As DataGridViewRow In dgv.Rows
                If Not dgr.IsNewRow Then
                    dgr.HeaderCell.Value = N.ToString()
                    N = N + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the entry screen: grids 1 and 4 get 100 blank rows and grids 2 and 3 get 50, each
    ''' shaded and numbered, and Column9 and Column47 are refilled with every sname in stores1.
    ''' </summary>
    Public Sub cler_datagrid()
        DataGridView1.Rows.Clear() : DataGridView1.Rows.Add(100)
        coloring_rows_DataGridView(DataGridView1) : AutoNumberDataGridRows(DataGridView1)
        ' Ordering by sdef descending decides the order of the names in the combo column's
        ' drop-down list.
        strSQL2 = "select * from stores1 order by sdef DESC"
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        ' kk2 is the last row index; with an empty stores1 it is -1 and the loop below adds
        ' nothing.
        data_set2 = New DataSet() : data_adapter2.Fill(data_set2) : kk2 = data_set2.Tables(0).Rows.Count - 1
        ' Ends any open cell edit before Column9's item list is cleared.
        DataGridView1.EndEdit()
        Column9.Items.Clear()
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            Column9.Items.Add(data_row2("sname"))
        Next
        ' DoEvents lets the form repaint between the slow steps of the reset.
        Application.DoEvents()
        DataGridView2.Rows.Clear() : DataGridView2.Rows.Add(50)
        coloring_rows_DataGridView(DataGridView2) : AutoNumberDataGridRows(DataGridView2)
        Application.DoEvents()
        DataGridView3.Rows.Clear() : DataGridView3.Rows.Add(50)
        coloring_rows_DataGridView(DataGridView3) : AutoNumberDataGridRows(DataGridView3)
        Application.DoEvents()
        DataGridView4.Rows.Clear() : DataGridView4.Rows.Add(100)
        coloring_rows_DataGridView(DataGridView4) : AutoNumberDataGridRows(DataGridView4)
        Application.DoEvents()
        ' Same query as above, run again so Column47 gets the same list of names as Column9.
        strSQL2 = "select * from stores1 order by sdef DESC"
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet() : data_adapter2.Fill(data_set2) : kk2 = data_set2.Tables(0).Rows.Count - 1
        Column47.Items.Clear()
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            Column47.Items.Add(data_row2("sname"))
        Next
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Finds the price for name t1 and stores it in d_price; nothing is returned. data_row11 must
    ''' already hold the row with the pricing flag, and bas3 picks the rule: 0 to 5 use columns pro6
    ''' down to pro1, 6 and 8 read ppu from the movement table, 7 takes cost as it is. Any other
    ''' bas3 or pricing value leaves d_price as it was.
    ''' </summary>
    Public Sub get_price(ByVal t1 As String)
        Try
            strSQL12 = "select * from treetable1 where mchek = 1 and mname = @mname "
            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            ' A Nothing name is sent as an empty string so the parameter always carries a value.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@mname", If(t1, ""))
            data_set12 = New DataSet() : data_adapter12.Fill(data_set12) : kk12 = data_set12.Tables(0).Rows.Count - 1
            ' Exits unless exactly one treetable1 row matched (kk12 = 0); no match gives -1 and
            ' also exits, as do two or more.
            If kk12 <> Nothing Then Exit Sub
            data_row12 = data_set12.Tables(0).Rows(kk12)
            ' Modify_table is applied three times to mcom to get the table name used in the next
            ' queries.
            name2 = Modify_table(data_row12("mcom")) : name2 = Modify_table(name2) : name2 = Modify_table(name2)
            strSQL13 = "select * from " & name2 & " order by bdate,orderz"
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet() : data_adapter13.Fill(data_set13) : kk13 = data_set13.Tables(0).Rows.Count - 1
            ' When that table has no rows, cost is set to Nothing; otherwise cost is mmed of the
            ' last row in bdate, orderz order.
            If kk13 < Nothing Then : cost = Nothing
            Else
                data_row13 = data_set13.Tables(0).Rows(kk13) : cost = data_row13("mmed")
            End If
            If bas3 = 0 Then
                ' Pricing "0" copies the fixed price from the pro column; pricing "1" adds that
                ' column as a percentage on cost. For cost 80 and pro6 25, d_price = 80 + 80 * 25
                ' / 100 = 100.
                If data_row11("pricing") = "0" Then
                    d_price = data_row12("pro6")
                Else
                    If data_row11("pricing") = "1" Then
                        ' A cost that is not above zero gives no markup and sets d_price to
                        ' Nothing.
                        If cost > Nothing Then
                            d_price = cost + ((cost * data_row12("pro6")) / 100)
                        Else
                            d_price = Nothing
                        End If
                    End If
                End If
            Else
                If bas3 = 1 Then
                    If data_row11("pricing") = "0" Then
                        d_price = data_row12("pro5")
                    Else
                        If data_row11("pricing") = "1" Then
                            If cost > Nothing Then
                                d_price = cost + ((cost * data_row12("pro5")) / 100)
                            Else
                                d_price = Nothing
                            End If
                        End If
                    End If
                Else
                    If bas3 = 2 Then
                        If data_row11("pricing") = "0" Then
                            d_price = data_row12("pro4")
                        Else
                            If data_row11("pricing") = "1" Then
                                If cost > Nothing Then
                                    d_price = cost + ((cost * data_row12("pro4")) / 100)
                                Else
                                    d_price = Nothing
                                End If
                            End If
                        End If
                    Else
                        If bas3 = 3 Then
                            If data_row11("pricing") = "0" Then
                                d_price = data_row12("pro3")
                            Else
                                If data_row11("pricing") = "1" Then
                                    If cost > Nothing Then
                                        d_price = cost + ((cost * data_row12("pro3")) / 100)
                                    Else
                                        d_price = Nothing
                                    End If
                                End If
                            End If
                        Else
                            If bas3 = 4 Then
                                If data_row11("pricing") = "0" Then
                                    d_price = data_row12("pro2")
                                Else
                                    If data_row11("pricing") = "1" Then
                                        If cost > Nothing Then
                                            d_price = cost + ((cost * data_row12("pro2")) / 100)
                                        Else
                                            d_price = Nothing
                                        End If
                                    End If
                                End If
                            Else
                                If bas3 = 5 Then
                                    If data_row11("pricing") = "0" Then
                                        d_price = data_row12("pro1")
                                    Else
                                        If data_row11("pricing") = "1" Then
                                            If cost > Nothing Then
                                                d_price = cost + ((cost * data_row12("pro1")) / 100)
                                            Else
                                                d_price = Nothing
                                            End If
                                        End If
                                    End If
                                Else
                                    ' Mode 6 takes ppu from the last row whose bkind is one of the
                                    ' two labels in k_name1 and k_name2, in bdate, orderz order.
                                    If bas3 = 6 Then
                                        name2 = Modify_table(data_row12("mcom")) : name2 = Modify_table(name2) : name2 = Modify_table(name2)
                                        k_name1 = "مبيع نقدي" : k_name2 = "مبيع آجل"
                                        strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "' order by bdate,orderz"
                                        data_adapter13 = New SqlDataAdapter(strSQL13, CSUD) : data_set13 = New DataSet : data_adapter13.Fill(data_set13) : kk13 = data_set13.Tables(0).Rows.Count - 1
                                        ' No matching rows leaves d_price as Nothing.
                                        If kk13 < Nothing Then : d_price = Nothing
                                        Else
                                            data_row13 = data_set13.Tables(0).Rows(kk13) : d_price = data_row13("ppu")
                                        End If
                                    Else
                                        If bas3 = 7 Then
                                            ' Mode 7 returns the cost found above with no markup.
                                            d_price = cost
                                        Else
                                            ' Mode 8 works like mode 6 but matches the two other
                                            ' bkind labels.
                                            If bas3 = 8 Then
                                                name2 = Modify_table(data_row12("mcom")) : name2 = Modify_table(name2) : name2 = Modify_table(name2)
                                                k_name1 = "شراء نقدي" : k_name2 = "شراء آجل"
                                                strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "' order by bdate,orderz"
                                                data_adapter13 = New SqlDataAdapter(strSQL13, CSUD) : data_set13 = New DataSet : data_adapter13.Fill(data_set13)
                                                kk13 = data_set13.Tables(0).Rows.Count - 1
                                                If kk13 < Nothing Then : d_price = Nothing
                                                Else
                                                    data_row13 = data_set13.Tables(0).Rows(kk13) : d_price = data_row13("ppu")
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any database or conversion error is only shown in a message box, so d_price may keep
            ' an older value.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2187")
        End Try
    End Sub
    ''' <summary>
    ''' A new ComboBox5 choice runs the same path as editing TextBox10.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        TextBox10_TextChanged(sender, e)
    End Sub
    Private Sub ListView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Button1_Click(sender, e)
    End Sub
    Private Sub ListView1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Enter
        ' Count - 1 >= 0 means the list has at least one item; the first item is then selected so
        ' Enter or Esc act on a row straight away.
        If ListView1.Items.Count - 1 >= Nothing Then
            ListView1.Select()
            ListView1.Items(0).Selected = True : ListView1.Focus()
        End If
    End Sub
    Private Sub ListView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress
        ' Enter (13) confirms through Button1_Click and Esc (27) cancels through Button2_Click.
        If e.KeyChar = Chr(13) Then Button1_Click(sender, e)
        If e.KeyChar = Chr(27) Then Button2_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Every change to TextBox10 goes on to Process1_Exited.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        Process1_Exited(sender, e)
    End Sub
End Class
