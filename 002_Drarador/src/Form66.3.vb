' Runs a materials transfer screen: a 300-row entry grid, store pickers and insert/delete helpers
' against SQL Server. Loading checks that at least one store exists in stores1 and fills the store
' combos and the grid's store column. It then either starts a new transfer or opens the one whose
' number was handed in through the shared number variable. Opening and closing the form each write
' a log entry through Insert_record_user. The methods reuse shared module-level variables such as
' data_adapter2, data_set2, kk2 and oCmd, so each query overwrites what the previous one left
' there.
Imports Interop
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form66
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clicking this label does exactly what clicking Button2 does.
    ''' </summary>
    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click
        Button2_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Refreshes the company caption every time the form gains focus, so a change made to comp_name
    ''' while another form was active shows up here.
    ''' </summary>
    Private Sub Form66_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ToolStripLabel1.Text = comp_name
    End Sub
    ''' <summary>
    ''' Fills ComboBox5 with mcom from treetable1 rows whose mchek is 3, in mfraction order, after a
    ''' leading blank item that lets the user choose nothing. For example, two matching rows give
    ''' three items: the blank, then the two mcom values.
    ''' </summary>
    Sub lode_comb5()
        Try

            ComboBox5.Items.Clear()

            strSQL1 = "select * from treetable1 where mchek = 3 order by mfraction asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter2.Fill(data_set1)
            ' kk1 is the last row index, so an empty result gives -1 and the loop never runs,
            ' leaving only the blank item.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ComboBox5.Items.Add(" ")
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox5.Items.Add(data_row1("mcom"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4116")
        End Try
    End Sub
    ''' <summary>
    ''' On every row repaint, copies Column1 of the current row into i_kode. Any failure, such as
    ''' having no current row or an empty cell, is swallowed so painting carries on.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Try
            Dim Row_no As Integer = DataGridView1.CurrentRow.Index.ToString
            i_kode = DataGridView1.Rows(Row_no).Cells("Column1").Value.ToString
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a blank row at the current index, pushing the current row down. For example, from
    ''' index 4 the new row takes 4 and the old row moves to 5. Recoloring and renumbering follow
    ''' because every row below has shifted.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu)
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        uu = DataGridView1.CurrentRow.Index
        ' Inserting at uu + 1 places the blank row just below the current one.
        DataGridView1.Rows.Insert(uu + 1)
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    ''' <summary>
    ''' Removes the current row, then recolors and renumbers so the stripes and the header numbers
    ''' stay continuous.
    ''' </summary>
    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.RemoveAt(uu)
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    ''' <summary>
    ''' Logs an exit entry to libraa21 with the date, the time in 12-hour and 24-hour form, the
    ''' user, and the action and screen names in Arabic and English. Errors are ignored so that
    ''' logging can never stop the form from closing.
    ''' </summary>
    Private Sub Form66_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "خروج", "Exit", "مناقلة مواد", "Transfer materials", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form66_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Form_Load66 is raised for the length of the load and lowered only when the Try block
            ' runs to its end.
            Form_Load66 = 1
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "دخول", "Open", "مناقلة مواد", "Transfer materials", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' The flat55 registry value under Drarador/ranom chooses the search radio button. Any
            ' other value, including a missing one, is rewritten as 1, so the three checks below
            ' always find a match.
            serch_name1 = GetSetting("Drarador", "ranom", "flat55")
            If Not (serch_name1 = "1" Or serch_name1 = "2" Or serch_name1 = "3") Then
                SaveSetting("Drarador", "ranom", "flat55", 1)

                serch_name1 = "1"
            End If
            If serch_name1 = "1" Then
                RadioButton6.Checked = True
            ElseIf serch_name1 = "2" Then
                RadioButton7.Checked = True
            ElseIf serch_name1 = "3" Then
                RadioButton8.Checked = True
            End If
            lod_c3()
            If ttranim1 = "rr" Then
                DataGridView1.EditMode = DataGridViewEditMode.EditOnKeystroke
            End If
            If ttranim = "rr" Then
                TextBox1.Visible = True
                Label3.Visible = True
            Else
                TextBox1.Visible = False
                Label3.Visible = False
            End If

            ' close_lan 1 or 3 gives the Arabic title and ComboBox3, and 2 gives the English title
            ' and ComboBox4. Any other value leaves the title and both combos as designed.
            If close_lan = "1" Or close_lan = "3" Then
                Me.Text = "مناقلة مواد  " + comp_name
                ComboBox3.Visible = True
                ComboBox4.Visible = False
            ElseIf close_lan = "2" Then
                Me.Text = "Transfers materials  " + comp_name
                ComboBox3.Visible = False
                ComboBox4.Visible = True
            End If
            ' number is a handoff from elsewhere: a blank becomes 0, is copied into
            ' now_number_bill66, and is then cleared so the next opening does not reuse it.
            If number = "" Then
                number = 0
            End If
            now_number_bill66 = number
            number = ""
            ComboBox2.Items.Clear()
            ' This query only checks that stores exist; lode_comb2 runs the same query again to
            ' fill the combos.
            query2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(query2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                Call lode_comb2()
                Call cler_datagrid()
                ' A number of 0 starts a new transfer through ToolStripButton1_Click. A positive
                ' number is typed into the toolbar box, and its Leave handler runs to load that
                ' transfer.
                If now_number_bill66 = 0 Then
                    ToolStripButton1_Click(sender, e)
                ElseIf now_number_bill66 > 0 Then
                    ToolStripTextBox1.Text = now_number_bill66
                    ToolStripTextBox1_Leave(sender, e)
                End If
            Else
                ' When no stores are defined, a message is shown in the chosen language. For any
                ' other close_lan, this form closes, stor is set to 1 and Form62 opens instead.
                ' Exit Sub skips the column and ComboBox5 setup in every case.
                If close_lan = "1" Then
                    MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Sorry you must define the warehouses", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                ElseIf close_lan = "3" Then
                    MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Else
                    Dim fo62 As New Form62
                    Me.Close()
                    stor = 1
                    fo62.Show()
                End If
                Exit Sub
            End If
            ' bas138 decides which of Column15 and Column2 is shown; values other than 0 or 1
            ' leave both as designed.
            If bas138 = 0 Then
                Column15.Visible = False
                Column2.Visible = True
            ElseIf bas138 = 1 Then
                Column15.Visible = True
                Column2.Visible = False
            End If
            lode_comb5()
            If ttranim1 = "rr" Then
                ListView2.RightToLeft = System.Windows.Forms.RightToLeft.No

            End If
            Form_Load66 = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2071")
        End Try
    End Sub

    ''' <summary>
    ''' Fills ComboBox1 and ComboBox2 with every store name in ascending sdef order and preselects
    ''' the last one in ComboBox2. For example, stores with sdef 1, 2 and 3 leave ComboBox2 showing
    ''' the store with sdef 3.
    ''' </summary>
    Sub lode_comb2()

        Try
            ComboBox1.Items.Clear()
            ComboBox2.Items.Clear()
            query2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(query2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                If close_lan = "1" Then
                    MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Sorry you must define the warehouses", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                ElseIf close_lan = "3" Then
                    MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Else
                    Dim fo62 As New Form62
                    Me.Close()
                    stor = 1
                    fo62.Show()
                End If
            Else
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ComboBox1.Items.Add(data_row2("sname"))
                    ComboBox2.Items.Add(data_row2("sname"))
                Next
                ' kk2 is the last index here, and this branch is reached only when at least one
                ' row exists.
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ComboBox2.Text = data_row2("sname")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1146")
        End Try
    End Sub

    Private Sub Form103_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            ' Keeps Panel3 centered in the form. For example, an 800×600 form and a 200×100 panel
            ' give the location (300, 250).
            Panel3.Location = New Point((Me.Width / 2) - (Panel3.Width / 2), (Me.Height / 2) - (Panel3.Height / 2))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes rows of the named table where column t1 equals t2, on the CSUD connection. The table
    ''' and column names are built into the SQL text, while the value is sent as a parameter, with
    ''' Nothing sent as an empty string. The connection is closed in Finally whether or not the
    ''' delete succeeds.
    ''' </summary>
    Sub delet_record22(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sql = "delete from " + table_name + " where " + t1 + " = @t2"
        Dim oConn As New SqlClient.SqlCommand(sql, oCmd.Connection)
        oConn.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            oConn.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1069")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts 20 positional values into the named table on CSUD. With no column list, the table's
    ''' columns must match these values in count and order.
    ''' </summary>
    Sub insert_record16(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sql = "insert into " + table_name + " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20)"
        Dim oConn As New SqlClient.SqlCommand(sql, oCmd.Connection)
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
        For n = 0 To values.Length - 1
            ' Builds the parameter names @t1 to @t20 from the loop index; for example, n = 0 gives
            ' @t1. Nothing is sent as an empty string.
            oConn.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
        Next
        Try
            oCmd.Connection.Open()
            oConn.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2263")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Resets the grid to 300 blank rows, then fills the Column11 store dropdown in descending sdef
    ''' order, the reverse of the order used for the combos.
    ''' </summary>
    Sub cler_datagrid()
        DataGridView1.Rows.Clear()
        doa = 0
        ' first is held at 1 only while the rows are bulk-added and is back at 0 before the
        ' coloring and numbering.
        first = 1
        DataGridView1.Rows.Add(300)
        first = 0
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
        query2 = "select * from stores1 order by sdef DESC"
        data_adapter2 = New SqlClient.SqlDataAdapter(query2, CSUD)
        data_set2 = New DataSet()
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        Column11.Items.Clear()
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            Column11.Items.Add(data_row2("sname"))
        Next
    End Sub
    ''' <summary>
    ''' Alternates the row colors starting with PaleTurquoise at row 0, so even rows are turquoise
    ''' and odd rows ivory. Because kk toggles on every row, the pattern stays correct after rows
    ''' are inserted or removed, provided this is called again.
    ''' </summary>
    Sub coloring_rows_DataGridView(dgv As DataGridView)
        Dim kk As Integer
        Try
            For p = 0 To dgv.Rows.Count - 1
                If p = 0 Then
                    dgv.Rows(p).DefaultCellStyle.BackColor = Color.PaleTurquoise
                    kk = 1
                Else
                    If kk = 1 Then
                        dgv.Rows(p).DefaultCellStyle.BackColor = Color.Ivory
                        kk = 0
                    Else
                        dgv.Rows(p).DefaultCellStyle.BackColor = Color.PaleTurquoise
                        kk = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1131")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3… into the row headers and skips the new-row placeholder. With 300 rows, the
    ''' headers run from 1 to 300. The header width is always set on DataGridView1, whichever grid
    ''' is passed in.
    ''' </summary>
    Sub AutoNumberDataGridRows(dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 62
            Dim auto_number As Integer = 1
            For Each r As DataGridViewRow In dgv.Rows
                If Not (r.IsNewRow) Then
                    r.HeaderCell.Value = auto_number.ToString
                    auto_number += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1132")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes rows where t1 equals t2, t3 equals t4, and column t5 contains t6 anywhere. The LIKE
    ''' pattern has wildcards on both sides, so t6 = "12" also matches "A12B". Uses CSUD.
    ''' </summary>
    Sub delet_record89(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sql = "delete from " + table_name + " where " + t1 + " = @t2 and " + t3 + " = @t4 and " + t5 + " like '%' + @t6 + '%'"
        Dim oConn As New SqlClient.SqlCommand(sql, oCmd.Connection)
        oConn.Parameters.AddWithValue("@t2", If(t2, ""))
        oConn.Parameters.AddWithValue("@t4", If(t4, ""))
        oConn.Parameters.AddWithValue("@t6", If(t6, ""))
        Try
            oCmd.Connection.Open()
            oConn.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1068")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works like delet_record89 but with one equality and one "contains" condition, on CSUD.
    ''' </summary>
    Sub delet_record90(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sql = "delete from " + table_name + " where " + t1 + " = @t2 and " + t3 + " like '%' + @t4 + '%'"
        Dim oConn As New SqlClient.SqlCommand(sql, oCmd.Connection)
        oConn.Parameters.AddWithValue("@t2", If(t2, ""))
        oConn.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            oConn.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1068")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts 10 positional values into the named table. Unlike the other helpers in this form, it
    ''' uses the CSQD connection rather than CSUD.
    ''' </summary>
    Sub insert_record1(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        Dim sql = "insert into " + table_name + " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10)"
        Dim oConn As New SqlClient.SqlCommand(sql, oCmd.Connection)
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
        For n = 0 To values.Length - 1
            oConn.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
        Next
        Try
            oCmd.Connection.Open()
            oConn.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2072")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the named table on CSQD, because the statement has no WHERE clause.
    ''' </summary>
    Sub delet_record10(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim sql As String = "delete from " + table_name

        Dim oConn As New SqlClient.SqlCommand(sql, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oConn.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1364")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
