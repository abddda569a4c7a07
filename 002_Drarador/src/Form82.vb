' Edits, for the user picked in ComboBox7, a list of store entries kept as rows of bshow4. Load
' fills the grid's store column choices from stores1 and the user list from user_gaid. Picking a
' user runs lod, which reloads that user's bshow4 rows into DataGridView3 and then recolors and
' renumbers the grid. Saving deletes every bshow4 row of that user, counts the leading filled grid
' rows into cr11 with lap_datagridveiw3, and inserts one row per counted grid row, so the grid
' replaces the stored list. All queries use the connection string CSUD.
Imports System.Data.SqlClient
Public Class Form82
    Dim mnuColoring As New MenuColoring
    Private Sub Form82_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
            ' Store names become the choices of the grid's Column20 combo column, highest sdef
            ' first.
            strSQL2 = "select * from stores1 order by sdef DESC"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            ' kk2 is the last row index; with no stores it is -1 and the loop below does not run.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Commits any cell still in edit mode before the combo column's choice list is
            ' replaced.
            DataGridView3.EndEdit()
            Column20.Items.Clear()
            For ii As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(ii)
                Column20.Items.Add(data_row2("sname"))
            Next ii
            ' Only the user list is loaded here; the grid stays empty until a user is picked and
            ' lod runs.
            Call lod1()
            ' These run at load and again each time lod fills the grid.
            Call coloring_rows_DataGridView(DataGridView3)
            Call AutoNumberDataGridRows(DataGridView3)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - " + "A3209")
        End Try
    End Sub
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim g As Integer

        Try

            ' Row 0 and every even index get Lavender, odd indices Ivory: three rows come out
            ' Lavender, Ivory, Lavender. g records whether the previous row was Lavender.
            For m As Integer = 0 To dgv.Rows.Count - 1
                If m = 0 Then
                    dgv.Rows(m).DefaultCellStyle.BackColor = Color.Lavender
                    g = 1
                Else
                    If g = 1 Then
                        dgv.Rows(m).DefaultCellStyle.BackColor = Color.Ivory
                        g = 0
                    Else
                        dgv.Rows(m).DefaultCellStyle.BackColor = Color.Lavender
                        g = 1
                    End If
                End If
            Next m
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - " + "A2135")
        End Try
    End Sub
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Dim cntr As Integer
        Try
            dgv.RowHeadersWidth = 40
            cntr = 1
            For Each r As DataGridViewRow In dgv.Rows
                ' The new-row placeholder is skipped, so three data rows are numbered 1 to 3.
                If Not r.IsNewRow Then
                    r.HeaderCell.Value = cntr.ToString()
                    cntr = cntr + 1
                End If

            Next r
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - " + "A2137")
        End Try
    End Sub
    Sub lod1()
        Dim ii As Integer
        Try
            ComboBox7.Items.Clear()
            strSQL = "select * from user_gaid order by uname"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1

            For ii = 0 To kk
                data_row = data_set.Tables(0).Rows(ii)
                ComboBox7.Items.Add(data_row("uname"))
            Next ii
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - " + "A3207")
        End Try
    End Sub
    ''' <summary>
    ''' Form-level query state for lod (the set ending in 5) and lod1; each call replaces the
    ''' adapter and data set.
    ''' </summary>
    Dim data_adapter5 As SqlDataAdapter
    Dim data_set5 As New DataSet
    Dim data_row5 As DataRow
    Dim kk5 As Integer
    Dim strSQL5 As String
    Dim data_adapter As SqlDataAdapter
    Dim data_set As New DataSet
    Dim data_row As DataRow
    Dim kk As Integer
    Dim strSQL As String
    Sub lod()
        Dim ii As Integer
        Try
            ' Clearing first means the row added in each pass below has index ii, which the cell
            ' writes rely on.
            DataGridView3.Rows.Clear()
            strSQL5 = "select * from bshow4 where bshow1 = @bshow1 order by bshow3 "
            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            ' The trimmed user name is passed as a parameter; an empty selection matches only rows
            ' whose bshow1 is an empty string.
            data_adapter5.SelectCommand.Parameters.AddWithValue("@bshow1", Me.ComboBox7.Text.Trim)
            data_set5 = New DataSet()
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1

            For ii = 0 To kk5
                data_row5 = data_set5.Tables(0).Rows(ii)
                DataGridView3.Rows.Add()
                DataGridView3.EndEdit()
                ' bshow2 goes into the store column whose choices came from stores1, and bshow3,
                ' the sort key, goes into Column23.
                DataGridView3.Rows(ii).Cells("Column20").Value = data_row5("bshow2")
                DataGridView3.Rows(ii).Cells("Column23").Value = data_row5("bshow3")
            Next ii
            Call coloring_rows_DataGridView(DataGridView3)
            Call AutoNumberDataGridRows(DataGridView3)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - " + "A3208")
        End Try
    End Sub
    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged
        Call lod()
    End Sub
    ''' <summary>
    ''' Index of the last grid row to save, set by lap_datagridveiw3; -1 means none, so the save
    ''' loop runs zero times.
    ''' </summary>
    Dim cr11 As Integer = -1
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            ' The user's stored rows are removed first and the grid is then inserted in full, so
            ' saving replaces the list rather than merging it; each call opens and closes its own
            ' connection.
            Call delet_record10("bshow4", "bshow1", Me.ComboBox7.Text.Trim)
            Call lap_datagridveiw3()
            ' Errors in delet_record10 and insert_record_li100 are shown there and then rethrown.
            ' The save stops and the success message below does not appear.
            For ii As Integer = 0 To cr11
                ' Each row becomes the user, the store, the Column23 value and nine empty strings.
                Call insert_record_li100("bshow4", Me.ComboBox7.Text.Trim, CStr(DataGridView3.Rows(ii).Cells("Column20").Value), CStr(DataGridView3.Rows(ii).Cells("Column23").Value), "", "", "", "", "", "", "", "", "")
            Next ii
            MsgBox("تمت عملية الحفظ بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - " + "A3214")
        End Try
    End Sub
    Public Sub delet_record10(table_name As String, t1 As String, t2 As String)
        Dim strSQL As String
        strSQL = "delete from " & table_name & " where " & t1 & " = @t2"
        ' A connection to the company's database, as insert_record_li100 makes: the shared oCmd may
        ' still hold another database's (the login leaves it on dsorce). Only the value is a
        ' parameter; the table and column names are joined into the SQL text.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd1 As New SqlCommand(strSQL, oCmd.Connection)
        ' A Nothing value is sent as an empty string.
        oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - " + "A3215")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_record_li100(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String
        ' Twelve values with no column list, so they fill the target table's columns in their
        ' declared order: user, then store, then the Column23 value.
        strSQL = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12)"
        Dim oCmd1 As New SqlCommand(strSQL, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@t1", If(t1, ""))
        oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmd1.Parameters.AddWithValue("@t3", If(t3, ""))
        oCmd1.Parameters.AddWithValue("@t4", If(t4, ""))
        oCmd1.Parameters.AddWithValue("@t5", If(t5, ""))
        oCmd1.Parameters.AddWithValue("@t6", If(t6, ""))
        oCmd1.Parameters.AddWithValue("@t7", If(t7, ""))
        oCmd1.Parameters.AddWithValue("@t8", If(t8, ""))
        oCmd1.Parameters.AddWithValue("@t9", If(t9, ""))
        oCmd1.Parameters.AddWithValue("@t10", If(t10, ""))
        oCmd1.Parameters.AddWithValue("@t11", If(t11, ""))
        oCmd1.Parameters.AddWithValue("@t12", If(t12, ""))
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - " + "A3210")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Counts grid rows from the top until the first whose first cell is empty; rows below such a
    ''' blank are not counted.
    ''' </summary>
    Sub lap_datagridveiw3()
        Dim ii As Integer
        Dim tt As String
        Try
            cr11 = -1
            ' Reading past the last row throws, and the empty Catch then ends the count with cr11
            ' at the last row read.
            For ii = 0 To 10000000
                ' tt is never assigned, and in VB Nothing compares equal to an empty string, so
                ' only the cell decides. The new row's empty cell ends the loop: with rows 0 and 1
                ' filled, cr11 ends at 1.
                If CStr(Me.DataGridView3.Rows(ii).Cells(0).Value) = "" And tt = "" Then
                    Exit For
                End If
                cr11 = cr11 + 1
            Next ii
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
End Class
