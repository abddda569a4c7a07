' Loads a stored record from the bill5 table by its number and shows it on the form, or resets the
' form for a new entry when no row matches. Leaving ToolStripTextBox1 triggers Load_fat. Load_fat
' fills the header controls from one result row and writes each returned row into DataGridView1.
' For every grid row it runs a second query on treetable1 to fill that row's unit choices. The
' public adapters, rows and counters are reassigned on every call, and now_ivoic_bill records
' whether a stored record was found.
Imports System.Data.SqlClient
Partial Public Class Form80
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripTextBox1 As ToolStripTextBox
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents ToolStripLabel5 As ToolStripLabel
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents DomainUpDown1 As DomainUpDown
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents Label22 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column15 As DataGridViewTextBoxColumn
    Friend WithEvents Column16 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewComboBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As CalendarColumn
    Friend WithEvents Column6 As DataGridViewComboBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column14 As DataGridViewTextBoxColumn

    ''' <summary>
    ''' These are overwritten on each Load_fat call; kk11 and kk15 hold the last row index (row
    ''' count minus one), so -1 means the query returned nothing.
    ''' </summary>
    Public data_adapter11 As SqlDataAdapter
    Public data_adapter15 As SqlDataAdapter
    Public data_row11 As DataRow
    Public data_row15 As DataRow
    Public strSQL11 As String
    Public strSQL15 As String
    Public kk11, kk15 As Integer

    ''' <summary>
    ''' Set to "o" when a record with the requested number was found and to "n" when it was not.
    ''' </summary>
    Public now_ivoic_bill As String

    Dim now_orderz As String

    ''' <summary>
    ''' The number arrives as text, and anything Val reads as below 1 (empty, "0", non-numeric)
    ''' returns before the grid or any control is touched.
    ''' </summary>
    Sub Load_fat(t1 As String)
        Try
            Dim total As Decimal
            If Val(t1) < 1 Then Exit Sub
            Call Cler_datagrid()

            strSQL15 = "select * from bill5 where bnumber = @bnumber"
            data_adapter15 = New SqlClient.SqlDataAdapter(strSQL15, CSUD)
            ' The number is bound as a parameter after passing through Modify_num, so the text
            ' never becomes part of the SQL string.
            data_adapter15.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(t1))
            data_set15 = New DataSet
            data_adapter15.Fill(data_set15)
            ' Three matching rows give kk15 = 2; zero rows give -1 and take the Else branch.
            kk15 = data_set15.Tables(0).Rows.Count - 1
            If kk15 >= 0 Then
                ' The header fields are read from the last row of the result.
                data_row15 = data_set15.Tables(0).Rows(kk15)
                ToolStripLabel5.Visible = False
                now_ivoic_bill = "o"
                now_number_bill80 = Val(data_row15("bnumber"))
                old_orderz = Val(data_row15("orderz"))
                TextBox3.Text = data_row15("declaration")
                TextBox7.Text = data_row15("scubnum")
                ComboBox19.Text = data_row15("bill7")
                ComboBox2.Text = data_row15("s_house")
                ' Only opp_aco is trimmed; the other fields are assigned as the database returns
                ' them.
                ComboBox4.Text = data_row15("opp_aco").ToString.Trim
                ComboBox7.Text = data_row15("acount")
                ToolStripComboBox2.Text = data_row15("bill11")
                ToolStripComboBox4.Text = data_row15("bill12")
                now_orderz = data_row15("orderz")
                DateTimePicker1.Value = data_row15("bdate")
                DomainUpDown1.Text = data_row15("brank")
                ToolStripLabel3.Text = data_row15("bname")
                ToolStripLabel9.Text = data_row15("bill13")

                Label30.Text = data_row15("acount")
                ' doa is 1 only while rows are cleared and added, and goes back to 0 before any
                ' cell is written.
                doa = 1
                DataGridView1.Rows.Clear()
                ' Three records add 202 rows, so rows 0 to 2 receive data and the rest stay blank.
                DataGridView1.Rows.Add(kk15 + 200)
                doa = 0

                Dim dataGridView1_cnb As DataGridViewComboBoxCell

                ' Grid row i is filled from result row i, so the grid order follows the query
                ' result.
                For i = 0 To kk15
                    data_row15 = data_set15.Tables(0).Rows(i)
                    DataGridView1.Rows(i).Cells("Column7").Value = data_row15("bill8")
                    DataGridView1.Rows(i).Cells("Column1").Value = data_row15("material")
                    DataGridView1.Rows(i).Cells("Column15").Value = data_row15("sum2")
                    DataGridView1.Rows(i).Cells("Column16").Value = data_row15("amo3")
                    DataGridView1.Rows(i).Cells("Column2").Value = data_row15("amo")

                    dataGridView1_cnb = CType(DataGridView1.Rows(i).Cells("Column3"), DataGridViewComboBoxCell)

                    ' The item code bill8 may match any of mnumber, trem10 or trem11, and this
                    ' query runs once per record row.
                    strSQL11 = "select * from treetable1 where mnumber = @bill8" _
                        & " or trem10 = @bill8" _
                        & " or trem11 = @bill8 "
                    data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@bill8", data_row15("bill8").ToString())
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    ' When a match exists, the last matching row supplies three unit choices. If
                    ' the stored unite equals unite2, for example, unite2 is selected. A unite
                    ' that matches none of the three falls back to unite1.
                    If kk11 >= 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        dataGridView1_cnb.Items.Add(data_row11("unite1"))
                        dataGridView1_cnb.Items.Add(data_row11("unite2"))
                        dataGridView1_cnb.Items.Add(data_row11("unite3"))
                        If data_row15("unite") = data_row11("unite1") Or data_row15("unite") = data_row11("unite2") Or data_row15("unite") = data_row11("unite3") Then
                            dataGridView1_cnb.Value = data_row15("unite")
                        Else
                            dataGridView1_cnb.Value = data_row11("unite1")
                        End If
                        ' When a match is found, Column1 is replaced by mname; when none is found,
                        ' Column1 keeps the material value.
                        DataGridView1.Rows(i).Cells("Column1").Value = data_row11("mname")
                    End If
                    DataGridView1.Rows(i).Cells("Column4").Value = data_row15("ppu")
                    DataGridView1.Rows(i).Cells("Column5").Value = data_row15("msum")
                    DataGridView1.Rows(i).Cells("Column6").Value = data_row15("place")
                    DataGridView1.Rows(i).Cells("Column8").Value = data_row15("bill14")
                    DataGridView1.Rows(i).Cells("Column9").Value = data_row15("bill15")
                    DataGridView1.Rows(i).Cells("Column10").Value = data_row15("bill16")
                    DataGridView1.Rows(i).Cells("Column13").Value = data_row15("bill17")
                    DataGridView1.Rows(i).Cells("Column12").Value = data_row15("bill18")
                    DataGridView1.Rows(i).Cells("Column14").Value = data_row15("bill19")
                    ' amo values 2 and 3.5 give a total of 5.5, and text that Val cannot read adds
                    ' 0.
                    total += Val(data_row15("amo"))
                Next

                ' Label48 shows the record count (kk15 + 1) and Label216 shows the summed amo.
                Label48.Text = kk15 + 1
                Label216.Text = total
                Coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)
                ' After the loop data_row15 refers to the last result row, so price comes from
                ' that row.
                Label22.Text = data_row15("price")
            Else
                ' New-entry state: the date is set to now, the current user_name is shown, and the
                ' counters and totals are reset to 0.
                ToolStripLabel5.Visible = True
                DateTimePicker1.Value = Now
                now_ivoic_bill = "n"
                now_number_bill80 = 0
                ComboBox19.Text = ""
                Label48.Text = 0
                Label216.Text = 0
                Call Cler_datagrid()
                ToolStripLabel3.Text = user_name
                ToolStripLabel9.Text = ""
                Label22.Text = 0
                DomainUpDown1.Text = 1
            End If

        Catch ex As Exception
            ' A2079 identifies errors raised while loading or filling the form.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2079")
        End Try

    End Sub

    ''' <summary>
    ''' Val stops at the first non-numeric character, so "12abc" loads record "12" once converted
    ''' back to text for Load_fat.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        Try
            Load_fat(Val(ToolStripTextBox1.Text.Trim))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2196")
        End Try

    End Sub


End Class
