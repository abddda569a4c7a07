' Styles and numbers DataGridView rows, deletes table rows by one column value, and fills a chain
' of combo boxes from table qq2, where the taa12 column gives each row's level. Choosing in
' ComboBox6 loads level-2 values into ComboBox1 and all level-3 values into ComboBox2. Choosing in
' ComboBox1 narrows ComboBox2 to that level-2 value, and choosing in ComboBox2 loads level-4
' values into ComboBox12. Every handler reuses the same SQL text, adapter, data set and row
' fields, so these hold only the latest query's results.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Row 0 is Lavender, then bb1 flips on each row, so rows 0, 2, 4 end up Lavender and rows 1, 3
    ''' Ivory.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim bb1 As Integer
        Try

            For a = 0 To (dgv.Rows.Count - 1)
                If a = 0 Then
                    dgv.Rows(a).DefaultCellStyle.BackColor = Color.Lavender
                    bb1 = 1
                Else
                    If bb1 = 1 Then
                        dgv.Rows(a).DefaultCellStyle.BackColor = Color.Ivory
                        bb1 = 0

                    Else
                        dgv.Rows(a).DefaultCellStyle.BackColor = Color.Lavender
                        bb1 = 1
                    End If

                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2645")
        End Try
    End Sub
    ''' <summary>
    ''' Numbers the row headers 1, 2, 3 in row order and skips the new-row placeholder. The width of
    ''' 65 is set on DataGridView2 whatever grid is passed.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try

            DataGridView2.RowHeadersWidth = 65
            Dim counter As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If row.IsNewRow = False Then
                    row.HeaderCell.Value = counter.ToString()
                    counter += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2. Only t2 is sent as a parameter,
    ''' and a Nothing t2 becomes an empty string. Errors show a message box instead of propagating,
    ''' and Finally closes the connection either way.
    ''' </summary>
    Public Sub delet_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim s As String
        s = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim mySQL As New SqlCommand(s, oCmd.Connection)
        mySQL.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            mySQL.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2309")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox6.SelectedIndexChanged

        ComboBox1.Items.Clear()
        strSQL1 = "select * from qq2 where taa01 = @taa01 and taa12 =2 order by taa02"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox6.Text.Trim)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        ' If no rows come back, kk1 is -1, the loop never runs, and the list stays empty with no
        ' blank entry.
        kk1 = data_set1.Tables(0).Rows.Count - 1

        For a = 0 To kk1
            data_row1 = data_set1.Tables(0).Rows(a)
            nnc = data_row1("taa02")
            ' A blank first entry lets the user clear the choice. It is added only once, on the
            ' first row.
            If a = 0 Then
                ComboBox1.Items.Add("")
            End If
            ' Empty taa02 values are skipped here, while the ComboBox2 and ComboBox12 loops add
            ' every value.
            If nnc <> "" Then
                ComboBox1.Items.Add(nnc)
            End If
        Next
        ComboBox2.Items.Clear()
        ' Not yet filtered by ComboBox1. The ComboBox1 handler later narrows this list.
        strSQL1 = "select * from qq2 where taa01 = @taa01 and taa12 =3 order by taa03"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox6.Text.Trim)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1

        For a = 0 To kk1
            data_row1 = data_set1.Tables(0).Rows(a)
            nnc = data_row1("taa03")
            If a = 0 Then
                ComboBox2.Items.Add("")
            End If
            ComboBox2.Items.Add(nnc)


        Next
        ' Only the texts are blanked, so no earlier choice stays shown. Their item lists are kept.
        ComboBox12.Text = ""
        ComboBox13.Text = ""

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ComboBox2.Items.Clear()
        ' Filters on both upper choices and replaces the broader list that the ComboBox6 handler
        ' loaded.
        strSQL1 = "select * from qq2 where taa01 = @taa01 and taa02 = @taa02 and taa12 = 3 order by taa03"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox6.Text.Trim)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox1.Text.Trim)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)

        kk1 = data_set1.Tables(0).Rows.Count - 1

        For a = 0 To kk1
            data_row1 = data_set1.Tables(0).Rows(a)
            nnc = data_row1("taa03")
            If a = 0 Then
                ComboBox2.Items.Add("")
            End If
            ComboBox2.Items.Add(nnc)
        Next
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ComboBox12.Items.Clear()
        ' Rows match only when all three trimmed texts are equal, so an upper choice left blank
        ' matches only empty values in that column.
        strSQL1 = "select * from qq2 where taa01 = @taa01 and taa02 = @taa02 and taa03 = @taa03 and taa12 = 4 order by taa04"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox6.Text.Trim)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox1.Text.Trim)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox2.Text.Trim)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1

        For a = 0 To kk1
            data_row1 = data_set1.Tables(0).Rows(a)
            nnc = data_row1("taa04")
            If a = 0 Then
                ComboBox12.Items.Add("")
            End If
            ComboBox12.Items.Add(nnc)
        Next

    End Sub

End Class
