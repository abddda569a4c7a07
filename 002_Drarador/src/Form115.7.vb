' Part of Form115 that lets the user pick items from a search grid (DataGridView2) and copies each
' checked item's data into rows of the main grid (DataGridView1). The copy starts at the row held
' in the shared field mow_data1_row. Button1_Click drives the copy: it calls Lap_datagridveiw2 to
' set dr12, reads the checked rows, and looks up each item code in treetable1. For each item it
' gets the price through Get_price. Button2_Click cancels the pick and clears the target row. The
' radio buttons and TextBox10 save the search mode in serch1 and the "Drarador" settings, then
' call Process1_Exited. The remaining methods fill ComboBox4, stripe grid rows and check that an
' account table can be queried.
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System
Imports Microsoft.VisualBasic.Compatibility
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.IO.File
Imports System.Management
Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only after the form has loaded (Form_Load115 &lt;&gt; 1), so setting the radio buttons
    ''' during load neither saves the mode nor re-runs the search. All three buttons are read here,
    ''' and the chosen mode is stored as 1, 2 or 3 both in the "Drarador" settings and in serch1.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
' Form_Load115 is tested first, so the handler does nothing while it is still 1.
If Form_Load115 <> 1 Then
If RadioButton6.Checked = True Then

  SaveSetting("Drarador", "ranom", "flat55", 1)
   serch1 = "1"

    ElseIf RadioButton7.Checked = True Then

        SaveSetting("Drarador", "ranom", "flat55", 2)
        serch1 = "2"

    ElseIf RadioButton8.Checked = True Then
       
        SaveSetting("Drarador", "ranom", "flat55", 3)
        serch1 = "3"
    End If


            ' Process1_Exited is called only after serch1 is updated, so it runs with the newly
            ' chosen mode.
            Process1_Exited(sender, e)
    End If

    End Sub
    ''' <summary>
    ''' Double-clicking a search result checks that row and adds the checked rows at once, as if
    ''' Button1 had been pressed.
    ''' </summary>
    Private Sub DataGridView2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView2.MouseDoubleClick

        Try

            Dim m As Integer

            ' CurrentRow can be Nothing, which makes this line throw, so the fallback selects row
            ' 0. The index string is converted implicitly to Integer.
            Try
                m = (DataGridView2.CurrentRow.Index.ToString)
            Catch ex As Exception
                m = 0
            End Try
            ' Column 0 is the check column that Button1_Click reads to decide which rows to copy.
            DataGridView2.Rows(m).Cells(0).Value = True


        Button1_Click(sender, e)

    Catch ex As Exception
    End Try
    End Sub
    ''' <summary>
    ''' Stripes rows in turn, starting with PowderBlue on row 0, so even rows are PowderBlue and odd
    ''' rows Ivory. For example, rows 0..3 become PowderBlue, Ivory, PowderBlue, Ivory. k holds the
    ''' colour of the row just painted.
    ''' </summary>
    Public Sub Coloring_rows_DataGridView1(ByVal dgv As DataGridView)
        Dim i As Integer
        Dim k As Integer
        Try
            k = 0
            For i = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.PowderBlue
                    k = 1
                Else
                    If k = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        k = 0
                    ElseIf k = 0 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.PowderBlue
                        k = 1
                    End If
                End If
            Next
        Catch ex As Exception
            ' Any error while painting is shown to the user and stops the striping part way.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5261")
        End Try
    End Sub

  
    ''' <summary>
    ''' Called on each change of the search text, including when Button2_Click and Button1_Click set
    ''' it to "".
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        Process1_Exited(sender, e)

    End Sub
    
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Button1_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Enter (13) confirms the selection and Escape (27) cancels it.
    ''' </summary>
    Private Sub ListView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            Button1_Click(sender, e)
        End If
        If e.KeyChar = ChrW(27) Then
            Button2_Click(sender, e)
        End If
    End Sub

  
    ''' <summary>
    ''' Cancels the pick: it hides the panel and blanks the code (Column1) and name (Column2) of the
    ''' row at mow_data1_row. It then puts the current cell back on whichever of those two columns
    ''' is visible, preferring Column2 when both are visible.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Panel3.Visible = False
        CheckBox2.Checked = False
        lap1 = 0
        DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = ""
        DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = ""
        DataGridView1.Enabled = True
        DataGridView1.Select()
        TextBox10.Text = ""
        If Column1.Visible = False And Column2.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")
        ElseIf Column2.Visible = False And Column1.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column1")
        ElseIf Column2.Visible = True And Column1.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")
        End If

        ' Clearing DataGridView2 empties the list that Lap_datagridveiw2 and Button1_Click read
        ' next time.
        DataGridView2.Rows.Clear()


    End Sub
    ''' <summary>
    ''' Sets the shared field dr12 to the number of DataGridView2 rows with a non-empty cell 2,
    ''' minus one. An empty grid gives -1, so callers' loops from 0 to dr12 do not run.
    ''' </summary>
    Public Sub Lap_datagridveiw2()

        Dim lo1 As Integer

        Try

            dr12 = -1
            ' The upper bound is never meant to be reached. Indexing past the last row throws, and
            ' the empty Catch ends the count there.
            For lo1 = 0 To 10000000
                If CStr(DataGridView2.Rows(lo1).Cells(2).Value) <> "" Then
                    dr12 = dr12 + 1
                End If
            Next lo1
        Catch ex As Exception
        End Try

    End Sub
    
    ''' <summary>
    ''' Copies every checked row of DataGridView2 into consecutive DataGridView1 rows, starting at
    ''' mow_data1_row. It then closes or keeps the picker depending on CheckBox1. Each item code is
    ''' looked up in treetable1. A row is filled only when exactly one record matches.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i1, lo1 As Integer
        Dim txtnum As String
        Dim em As DataGridViewComboBoxCell
        Dim m_r As DataGridViewComboBoxCell
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim eqv As Integer = 0

            ' dr12 must be refreshed before the loops below, because they index DataGridView2 from
            ' 0 to dr12.
            Lap_datagridveiw2()
            ' halh marks whether the first item has been placed. The first item fills
            ' mow_data1_row itself, and each later one moves down a row first.
            halh = 0
            For i1 = 0 To dr12
                If DataGridView2.Item(0, i1).Value = True Then
                    eqv += 1
                End If
            Next i1
            ' Grows DataGridView1 by the shortfall between its total row count and the number of
            ' checked items. The rows are then re-striped and renumbered. For example, 2 rows and
            ' 5 checked items adds 3 rows.
            If DataGridView1.Rows.Count < eqv Then
                DataGridView1.Rows.Add(eqv - DataGridView1.Rows.Count)
                Coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)
            End If
            For lo1 = 0 To dr12
                If DataGridView2.Item(0, lo1).Value = True Then

                    If halh = 0 Then

                        em = DataGridView1.Rows(mow_data1_row).Cells("Column4")
                        m_r = DataGridView1.Rows(mow_data1_row).Cells("Column11")
                        ' Column54 of the search row holds the item code used as the lookup key.
                        txtnum = (DataGridView2.Rows(lo1).Cells("Column54").Value)

                        If txtnum <> "" Then

                            ' The code is passed as the @mnumber parameter instead of being joined
                            ' into the SQL text.
                            strsql11 = "select * from treetable1 where mnumber = @mnumber "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", txtnum)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            ' kk11 is the match count minus one, so 0 means a single record. No
                            ' match or several matches leave the row untouched.
                            If kk11 = 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem63")
                                DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("mnumber")
                                DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("mname")
                                DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("trem1")
                                DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = data_row11("trem33")
                                If Custom10 = "حربه" Then
                                    If DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = "" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11("mname")
                                    End If
                                End If
                                ' Val turns a blank cell into 0. The quantity (Column3) and
                                ' Column5 default to 1 and the other numeric columns to 0, so the
                                ' arithmetic below works on blank rows. Values the user already
                                ' entered are kept.
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = 1
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = 0
                                End If

                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = 1
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column7").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column9").Value = 0
                                End If

                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column21").Value) <= 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column21").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column10").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column24").Value) <= 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = 1
                                End If

                                ' The unit cell (Column4) is refilled with the item's three units,
                                ' and the first is selected. Get_price then receives that first
                                ' unit, because it reads the same Column4 cell.
                                em.Items.Clear()
                                em.Items.Add(data_row11("unite1"))
                                em.Items.Add(data_row11("unite2"))
                                em.Items.Add(data_row11("unite3"))
                                em.Value = data_row11("unite1")
                                Get_price(data_row11("mnumber"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(mow_data1_row).Cells("Column4").Value)
                                DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")

                                ' d_price, Pvat and vat_k are read right after Get_price, so their
                                ' values come from that call for this item.
                                DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price



                                If Pvat = "0" Then
                                    Pvat = Pvat
                                End If
                                DataGridView1.Rows(mow_data1_row).Cells("Column21").Value = Pvat
                                ' The line amount is unit price times quantity. For example,
                                ' d_price 2.5 with Column3 = 4 gives 10.
                                DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = (d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value)
                                DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = vat_k
                                DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                            End If

                            ' halh is set only after a non-empty code. If the first checked row
                            ' has no code, the next checked item still fills the original row.
                            halh = 1
                        End If
                    Else
                        ' Each later item moves to the next row first. For example, with
                        ' mow_data1_row = 3 and three checked items, rows 3, 4 and 5 are filled,
                        ' and mow_data1_row ends at 5.
                        mow_data1_row = mow_data1_row + 1

                        em = DataGridView1.Rows(mow_data1_row).Cells("Column4")
                        m_r = DataGridView1.Rows(mow_data1_row).Cells("Column11")
                        txtnum = (DataGridView2.Rows(lo1).Cells("Column54").Value)

                        If txtnum <> "" Then

                            strsql11 = "select * from treetable1 where mnumber = @mnumber "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", txtnum)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 = 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem63")
                                DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("mnumber")
                                DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("mname")
                                DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("trem1")
                                DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = data_row11("trem33")
                                If Custom10 = "حربه" Then
                                    If DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = "" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11("mname")
                                    End If
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = 1
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = 0
                                End If

                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = 1
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column7").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column9").Value = 0
                                End If

                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column21").Value) <= 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column21").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column10").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column24").Value) <= 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = 1
                                End If

                                em.Items.Clear()
                                em.Items.Add(data_row11("unite1"))
                                em.Items.Add(data_row11("unite2"))
                                em.Items.Add(data_row11("unite3"))
                                em.Value = data_row11("unite1")
                                Get_price(data_row11("mnumber"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(mow_data1_row).Cells("Column4").Value)
                                DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                                ' This branch repeats the first-item fill for the new row. It also
                                ' sets Column18 a second time here.
                                DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = data_row11("trem33")
                                DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                If Pvat = "0" Then
                                    Pvat = Pvat
                                End If
                                DataGridView1.Rows(mow_data1_row).Cells("Column21").Value = Pvat
                                DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = (d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value)
                                DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = vat_k
                                DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                            End If
                        End If
                    End If


                    i1 = 878

                End If
            Next lo1

            ' With CheckBox1 checked, the picker is closed and its list cleared after adding.
            ' Focus goes to Column12, then Column13, else Column3 of the last filled row.
            ' Unchecked, the picker stays open and only the grid is refreshed.
            If CheckBox1.Checked = True Then
                Panel3.Visible = False
                CheckBox2.Checked = False
                lap1 = 0
                TextBox10.Text = ""
                DataGridView2.Rows.Clear()
                DataGridView1.Enabled = True
                DataGridView1.Select()
                DataGridView1.Focus()
                If Column12.Visible = True Then : DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")
                ElseIf Column12.Visible = False And Column13.Visible = True Then : DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column13")
                ElseIf Column12.Visible = False And Column13.Visible = False Then : DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                End If
                Refdata()
            Else
                Refdata()
                DataGridView1.Select()
                DataGridView1.Focus()
            End If
            i1 = 15
            ' When Column12 and Column13 are both hidden and at least one of the code or name
            ' columns shows, the cursor lands on the quantity (Column3) of the last filled row.
            If Column1.Visible = True And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
            ElseIf Column1.Visible = False And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
            ElseIf Column1.Visible = True And Column2.Visible = False And Column12.Visible = False And Column13.Visible = False Then
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - R1134")
        Finally
            ' The wait cursor is reset in Finally, so it is restored after errors too.
            Me.Cursor = Cursors.Default
        End Try
        
    End Sub
    ''' <summary>
    ''' Checks that the table derived from m_acount can be queried. Modify_table is applied three
    ''' times in a row to get the table name. If the test select fails, the form shows the notice
    ''' chosen by msg2 and closes.
    ''' </summary>
    Private Sub Mony_acounts(ByVal m_acount As String)
        Dim strsql7, tbl_3 As String
        Dim data_set7 As New DataSet
        Dim data_adapter7 As SqlClient.SqlDataAdapter
        Try
            tbl_3 = Modify_table(m_acount)
            tbl_3 = Modify_table(tbl_3)
            tbl_3 = Modify_table(tbl_3)
            Try
                ' top 1 keeps the test select to a single row, since only success or failure
                ' matters here.
                strsql7 = "select top 1 * from " & tbl_3 & ""
                data_adapter7 = New SqlClient.SqlDataAdapter(strsql7, CSUD)
                data_set7 = New DataSet()
                data_adapter7.Fill(data_set7)
            Catch ex1 As Exception
                If msg2 = 1 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حسابات المتاجرة للفاتورة في لوحة التحكم - خيارات الفواتير", vbInformation + vbMsgBoxRight, "تنبيه")
                ElseIf msg2 = 2 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب الصندوق الافتراضي للفاتورة في لوحة التحكم - خيارات الفواتير", vbInformation + vbMsgBoxRight, "تنبيه")
                End If
                ' The form closes after any failed test query. If msg2 is neither 1 nor 2, it
                ' closes without a notice.
                Me.Close()
                Exit Sub
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - R1135")
        End Try
    End Sub
  
    ''' <summary>
    ''' An exception is suppressed only when the context equals the combined Formatting Or
    ''' PreferredSize value. A context with Formatting alone, or any other context, is not
    ''' suppressed here.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        If (e.Context = (DataGridViewDataErrorContexts.Formatting Or _
       DataGridViewDataErrorContexts.PreferredSize)) Then
            e.ThrowException = False
        End If
    End Sub
    
    ''' <summary>
    ''' Fills ComboBox4 with the acom value of treetable rows marked trea21 = 1, in ascending
    ''' fraction order.
    ''' </summary>
    Public Sub Lod_c4()
        Try
            ComboBox4.Items.Clear()

            strSQL1 = "select * from treetable where trea21 = 1 order by fraction asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' When no row is marked, the list falls back to rows whose cchek is 0 or 1. If that is
            ' also empty, kk1 stays -1 and the combo is left empty.
            If kk1 < 0 Then
                strSQL1 = "select * from treetable where cchek = 0 or cchek = 1 order by fraction asc"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
            End If

            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox4.Items.Add(data_row1("acom"))
            Next i

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - R1136")
        End Try
    End Sub

   
End Class
