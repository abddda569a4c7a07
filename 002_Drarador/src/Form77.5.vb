' Browses stored bills in the drarador006 table and shows them on a form. The first, previous,
' next and last toolbar buttons each reload the whole table ordered by taa01, choose a bill
' number, write it into ToolStripTextBox1 and call that box's Leave handler, which passes control
' to load_fa. load_fa fills the header controls from one row of the bill, then fills three grids
' from the bill's rows of three taa45 types, looking up unit choices in treetable1 for the first
' grid. When the number has no rows, the form is reset to defaults for a new bill. Three helper
' subs delete rows from a named table.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports DevComponents.DotNetBar

Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Query text used by load_fa for the per-type queries on drarador006 (101) and the per-line
    ''' lookups in treetable1 (11).
    ''' </summary>
    Dim strSQL101, strSQL11 As String
    Dim data_adapter101, data_adapter11 As SqlClient.SqlDataAdapter
    Dim data_row101, data_row11 As DataRow
    ''' <summary>
    ''' Each holds the last row index of its result table, so -1 means no rows, and the loops `For i
    ''' = 0 To kk` then run zero times.
    ''' </summary>
    Dim kk101, kk11 As Integer

    ''' <summary>
    ''' Running total of Val(taa17) over the first grid's rows, shown in Label107.
    ''' </summary>
    Dim L107 As Decimal

    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage

    ''' <summary>
    ''' Steps back one bill number. The text is converted with Val, so blank or non-numeric text
    ''' counts as 0.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Example: the box holds "5", so first_number is "4"; with a highest taa01 of 12, 4 lies
        ' in 1..12, and the box becomes 4 and is reloaded. At "1" the candidate is 0, so nothing
        ' happens.
        Dim first_number As String = Val(ToolStripTextBox1.Text.Trim) - 1
        strSQL1 = "select * from drarador006 order by taa01"
        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        Dim last_code As Integer
        ' With an empty table last_code stays 0, so the range check below always fails and the
        ' button does nothing.
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            last_code = data_row1("taa01")
        End If

        ' Only the highest number is checked, so a missing number inside the range is still
        ' loaded, and load_fa then shows its empty new-bill state.
        If Val(first_number) >= 1 And Val(first_number) <= last_code Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) - 1
            ToolStripTextBox1_Leave(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Jumps to the lowest bill number: row 0 of the result ordered by taa01. Nothing happens when
    ''' the table is empty.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        strSQL1 = "select * from drarador006 order by taa01"
        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        Dim first_code As Integer
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(0)
            first_code = data_row1("taa01")
            ToolStripTextBox1.Text = first_code
            ToolStripTextBox1_Leave(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Steps forward one bill number, using the same bounds as the previous button. Example: at
    ''' "12" with a highest taa01 of 12, the candidate 13 is out of range, so the box keeps 12.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Dim first_number As String = Val(ToolStripTextBox1.Text.Trim) + 1
        strSQL1 = "select * from drarador006 order by taa01"
        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        Dim last_code As Integer
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            last_code = data_row1("taa01")
        End If

        If Val(first_number) >= 1 And Val(first_number) <= last_code Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) + 1
            ToolStripTextBox1_Leave(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the highest bill number, taken from the last row of the result ordered by taa01.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        strSQL1 = "select * from drarador006 order by taa01"
        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1

        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            Dim last_code As Integer = data_row1("taa01")
            ToolStripTextBox1.Text = last_code
            ToolStripTextBox1_Leave(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Shared entry point for loading a bill. Every navigation button sets the text and then calls
    ''' this handler directly, so typing a number and leaving the box behaves the same as pressing a
    ''' button.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Leave

        Try
            load_fa(Val(ToolStripTextBox1.Text.Trim))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2360")
        End Try

    End Sub
    ''' <summary>
    ''' Loads the bill whose number is in ToolStripTextBox1. The number is read again from the text
    ''' box through Modify_num, not from t1. The grids are cleared first, so the rows of an earlier
    ''' bill never stay behind.
    ''' </summary>
    Sub load_fa(t1 As String)
        Try

            Call cler_datagrid()

            ' Switches to the first tab before filling it, so the user sees the header and the
            ' first grid.
            TabControl1.SelectTab(TabPage1)
            strSQL1 = "select * from drarador006 where taa01 = @taa01"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", Modify_num(ToolStripTextBox1.Text.Trim))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' drarador006 holds several rows per bill, one set per taa45 type. Header fields come
            ' from the last returned row; with no ORDER BY that row isn't fixed, so header columns
            ' need the same values on every row of a bill.
            If kk1 >= 0 Then
                ToolStripLabel5.Visible = False
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' now_number_bill77 and now_orderz keep the loaded bill's number and taa46 value
                ' in shared state for other code to use.
                now_number_bill77 = data_row1("taa01")
                now_orderz = data_row1("taa46")
                ToolStripLabel3.Text = data_row1("taa47")
                ToolStripLabel9.Text = data_row1("taa56")
                ToolStripComboBox2.Text = data_row1("taa57")
                ToolStripComboBox4.Text = data_row1("taa58")
                TextBox2.Text = data_row1("taa02")
                Label29.Text = data_row1("taa03")
                TextBox7.Text = data_row1("taa04")
                TextBox1.Text = data_row1("taa05")
                TextBox3.Text = data_row1("taa06")
                TextBox4.Text = data_row1("taa07")
                DomainUpDown1.Text = data_row1("taa08")
                ' Setting ComboBox1 raises ComboBox1_TextChanged, which may overwrite ComboBox4.
                ' ComboBox4 is assigned only after this, so the stored taa12 value wins.
                ComboBox1.Text = data_row1("taa09")
                ComboBox3.Text = data_row1("taa10")
                ComboBox2.Text = data_row1("taa11")
                ComboBox4.Text = data_row1("taa12")
                ' Assigning a DateTimePicker value outside its allowed range throws an exception,
                ' which ends up in this method's Catch.
                DateTimePicker1.Value = data_row1("taa13")
                ComboBox19.Text = data_row1("taa14")
                TextBox6.Text = data_row1("taa15")
                ComboBox6.Text = data_row1("taa53")
                ComboBox8.Text = data_row1("taa54")
                ComboBox7.Text = data_row1("taa55")
                Label12.Text = data_row1("taa35")
                Label21.Text = data_row1("taa36")
                Label13.Text = data_row1("taa37")
                Label23.Text = data_row1("taa38")
                Label15.Text = data_row1("taa39")
                Label10.Text = data_row1("taa40")
                Label34.Text = data_row1("taa41")
                Label33.Text = data_row1("taa42")
                Label32.Text = data_row1("taa43")
                Label30.Text = data_row1("taa44")

                ' First grid: the bill's rows whose taa45 equals this value, one grid row for
                ' each.
                Dim type1 As String = "عملة"
                strSQL101 = "select * from drarador006 where taa01 = @taa01 and taa45 = @taa45"
                data_adapter101 = New SqlClient.SqlDataAdapter(strSQL101, CSUD)
                data_adapter101.SelectCommand.Parameters.AddWithValue("@taa01", Modify_num(ToolStripTextBox1.Text.Trim))
                data_adapter101.SelectCommand.Parameters.AddWithValue("@taa45", type1)
                data_set101 = New DataSet
                data_adapter101.Fill(data_set101)
                kk101 = data_set101.Tables(0).Rows.Count - 1
                ' Grows the grid only beyond 500 rows, on the basis that 500 rows already exist.
                ' Example: 503 result rows give kk101 = 502, so 3 rows are added and indexes
                ' 0..502 exist. Adding rows fires DataGridView1_RowsAdded.
                If kk101 > 500 Then
                    DataGridView1.Rows.Add(kk101 - 500 + 1)
                End If
                L107 = 0
                For i101 As Integer = 0 To kk101
                    data_row101 = data_set101.Tables(0).Rows(i101)
                    DataGridView1.Rows(i101).Cells("Column20").Value = data_row101("taa50")
                    DataGridView1.Rows(i101).Cells("Column1").Value = data_row101("taa51")
                    DataGridView1.Rows(i101).Cells("Column2").Value = data_row101("taa17")
                    ' Val reads the leading number of the text form of taa17, so a non-numeric
                    ' value adds 0 to the total.
                    L107 = L107 + Val(data_row101("taa17"))

                    Dim Cell_number As DataGridViewComboBoxCell = CType(DataGridView1.Rows(i101).Cells("Column3"), DataGridViewComboBoxCell)
                    ' Looks up the item named in taa51 in treetable1 so the unit cell can offer
                    ' that item's three units as choices.
                    strSQL11 = "select * from treetable1 where mname = @mname"
                    data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row101("taa51").ToString())
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1

                    ' When several treetable1 rows match, the last one supplies the units. When
                    ' none match, the cell gets no choices and its value is left unset.
                    If kk11 >= 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        Cell_number.Dispose()
                        Cell_number.Items.Add(data_row11("unite1"))
                        Cell_number.Items.Add(data_row11("unite2"))
                        Cell_number.Items.Add(data_row11("unite3"))
                        ' The stored unit is set only after the items are added, because a
                        ' combo-box cell whose value is not among its items raises a DataError.
                        Cell_number.Value = data_row101("taa18")
                    End If

                    DataGridView1.Rows(i101).Cells("Column4").Value = data_row101("taa19")
                    DataGridView1.Rows(i101).Cells("Column5").Value = data_row101("taa20")
                    DataGridView1.Rows(i101).Cells("Column9").Value = data_row101("taa21")
                    DataGridView1.Rows(i101).Cells("Column10").Value = data_row101("taa22")
                Next
                ' Line count and total. With no rows, kk101 is -1, so the count shows 0 and the
                ' total shows 0.
                Label48.Text = kk101 + 1
                Label107.Text = L107

                ' Second grid: the rows of the second taa45 type, written by column index into
                ' DataGridView2. This grid is not grown, so it relies on rows that already exist.
                type1 = "اضافات"
                strSQL101 = "select * from drarador006 where taa01 = @taa01 and taa45 = @taa45"
                data_adapter101 = New SqlClient.SqlDataAdapter(strSQL101, CSUD)
                data_adapter101.SelectCommand.Parameters.AddWithValue("@taa01", Modify_num(ToolStripTextBox1.Text.Trim))
                data_adapter101.SelectCommand.Parameters.AddWithValue("@taa45", type1)
                data_set101 = New DataSet
                data_adapter101.Fill(data_set101)
                kk101 = data_set101.Tables(0).Rows.Count - 1
                For i101 As Integer = 0 To kk101
                    data_row101 = data_set101.Tables(0).Rows(i101)
                    DataGridView2.Item(0, i101).Value = data_row101("taa23")
                    DataGridView2.Item(1, i101).Value = data_row101("taa24")
                    DataGridView2.Item(2, i101).Value = data_row101("taa25")
                    DataGridView2.Item(3, i101).Value = data_row101("taa26")
                    DataGridView2.Item(4, i101).Value = data_row101("taa27")

                Next

                ' Third grid: the rows of the third taa45 type, grown past 500 rows the same way
                ' as the first grid.
                type1 = "ادخال"
                strSQL101 = "select * from drarador006 where taa01 = @taa01 and taa45 = @taa45"
                data_adapter101 = New SqlClient.SqlDataAdapter(strSQL101, CSUD)
                data_adapter101.SelectCommand.Parameters.AddWithValue("@taa01", Modify_num(ToolStripTextBox1.Text.Trim))
                data_adapter101.SelectCommand.Parameters.AddWithValue("@taa45", type1)
                data_set101 = New DataSet
                data_adapter101.Fill(data_set101)
                kk101 = data_set101.Tables(0).Rows.Count - 1
                If kk101 > 500 Then
                    DataGridView3.Rows.Add(kk101 - 500 + 1)
                End If
                For i101 As Integer = 0 To kk101
                    data_row101 = data_set101.Tables(0).Rows(i101)

                    DataGridView3.Item(0, i101).Value = data_row101("taa50")
                    DataGridView3.Item(1, i101).Value = data_row101("taa51")
                    DataGridView3.Item(2, i101).Value = data_row101("taa29")
                    DataGridView3.Item(3, i101).Value = data_row101("taa30")
                    DataGridView3.Item(4, i101).Value = data_row101("taa31")
                    DataGridView3.Item(5, i101).Value = data_row101("taa32")
                    DataGridView3.Item(6, i101).Value = data_row101("taa33")
                    DataGridView3.Item(7, i101).Value = data_row101("taa34")

                Next

                ' Recolours and renumbers after filling. The RowsAdded handlers run only when rows
                ' are added, not when values are written into existing rows.
                Call coloring_rows_DataGridView(DataGridView1)
                Call AutoNumberDataGridRows(DataGridView1)
                Call coloring_rows_DataGridView(DataGridView3)
                Call AutoNumberDataGridRows(DataGridView3)


                ToolStripLabel5.Visible = False
            Else
                ToolStripLabel5.Visible = True
                ToolStripComboBox2.Text = bas488
                ToolStripLabel3.Text = user_name

                ToolStripLabel9.Text = ""

                TextBox2.Text = ""
                Label29.Text = 0
                TextBox7.Text = ""
                TextBox1.Text = ""
                TextBox3.Text = ""
                TextBox4.Text = ""
                DomainUpDown1.Text = 1
                ComboBox1.Text = ""
                ComboBox3.Text = ""
                ComboBox2.Text = ""
                ComboBox4.Text = ""
                DateTimePicker1.Value = Now()
                ComboBox19.Text = ""
                TextBox6.Text = ""
                Label12.Text = "0"
                Label21.Text = 0
                Label13.Text = "0"
                Label23.Text = 0
                Label15.Text = "0"
                Label10.Text = "0"
                Label34.Text = 0
                Label33.Text = 0
                Label32.Text = 0
                Label30.Text = 0

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2361")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the alternating colours and row numbers correct after rows are added, including the
    ''' extra rows that load_fa adds past 500.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Call coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub DataGridView3_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView3.RowsAdded
        Call coloring_rows_DataGridView(DataGridView3)
        Call AutoNumberDataGridRows(DataGridView3)
    End Sub
    ''' <summary>
    ''' Deletes every row of the named table. The table name is placed in the SQL text as given. The
    ''' connection is opened inside the Try, so a failure to open is shown as a message instead of
    ''' reaching the caller. Finally always closes the connection.
    ''' </summary>
    Sub delet_record100(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim SQLString As String = "delete from " & table_name
        Dim ocmd0 As New SqlCommand(SQLString, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ocmd0.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2362")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Sets the payment target from the value chosen in ComboBox1. The first value copies TextBox2
    ''' into ComboBox4, and the second uses the shared paybox value. Any other text leaves ComboBox4
    ''' unchanged.
    ''' </summary>
    Private Sub ComboBox1_TextChanged(sender As Object, e As EventArgs) Handles ComboBox1.TextChanged
        If ComboBox1.Text = "آجل" Then
            ComboBox4.Text = TextBox2.Text
        ElseIf ComboBox1.Text = "نقدي" Then
            ComboBox4.Text = paybox
        End If
    End Sub


    ''' <summary>
    ''' DataGridView2 is not coloured or numbered by load_fa. That happens here, each time its tab
    ''' is entered.
    ''' </summary>
    Private Sub TabPage2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.Enter
        Call coloring_rows_DataGridView(DataGridView2)
        Call AutoNumberDataGridRows(DataGridView2)
    End Sub

    ''' <summary>
    ''' Opens a new, non-modal instance of Form52 on every click.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Dim f As New Form52
        f.Show()
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name where column t1 equals t2. Only t2 is a parameter, and
    ''' Nothing becomes an empty string. The table and column names go into the SQL text as given,
    ''' so callers must pass real identifiers.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The connection is opened before the Try, so a failure to open goes to the caller instead
        ' of the message box.
        oCmd.Connection.Open()

        Dim SQLString As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim ocmd0 As New SqlCommand(SQLString, oCmd.Connection)
        ocmd0.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            ocmd0.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4071")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the named table. It differs from delet_record100 in that the connection
    ''' is opened outside the Try, so a failure to open reaches the caller.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()

        Dim SQLString As String = "delete from " & table_name
        Dim ocmd0 As New SqlCommand(SQLString, oCmd.Connection)
        Try
            ocmd0.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

End Class
