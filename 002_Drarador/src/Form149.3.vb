' Loads one record, stored as several drarador012 rows that share a taa01 number, into this form,
' deletes it on request, opens Form111, and writes out the amount in TextBox19 as words. lood
' reads the row whose taa28 marks the header into the editors, then reads the rows carrying two
' other taa28 values into DataGridView1 and DataGridView2. It also sets bba, nnb, nnmbn and
' now_count from that number, and the delete button uses bba to find the rows again. Every query
' reuses the shared adapter, data set and command variables, so they only ever hold the results of
' the most recent query.
Imports System.Data.SqlClient
Partial Public Class Form149
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the current grid row's source while lood's loops copy condition or note rows.
    ''' </summary>
    Dim data_row4 As DataRow
    ''' <summary>
    ''' Last row index of the most recent grid query. It is -1 when the query returned nothing, so
    ''' the For loop runs zero times.
    ''' </summary>
    Dim kk4 As Integer
    ''' <summary>
    ''' Raw taa01 of the loaded header, kept unconverted beside the Val form stored in nnb.
    ''' </summary>
    Public nnmbn As String

    Public Sub lood(ByVal tt1 As String)
        Try
            Dim heading As String
            heading = "رأس"

            ' All row kinds share this table and differ only in taa28; this query asks for the
            ' header kind.
            strSQL3 = "select * from drarador012 where taa01 = @taa01 and taa28 = @taa28"

            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", tt1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa28", heading)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' Count minus one gives the last index. With several header rows the last one is
            ' shown. With none, kk3 is -1, nothing is filled and the grids keep their old rows.
            kk3 = data_set3.Tables(0).Rows.Count() - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                nnb = Val(data_row3("taa01"))
                nnmbn = data_row3("taa01")
                ' Val drops leading zeros, so a taa01 of "000004" shows as 4 and bba becomes "4".
                ToolStripTextBox1.Text = Val(data_row3("taa01"))
                bba = ToolStripTextBox1.Text

                ComboBox1.Text = data_row3("taa02").ToString
                ComboBox2.Text = data_row3("taa03").ToString
                ComboBox3.Text = data_row3("taa04").ToString
                TextBox2.Text = data_row3("taa05").ToString
                TextBox1.Text = data_row3("taa06").ToString
                ComboBox8.Text = data_row3("taa73").ToString
                TextBox4.Text = data_row3("taa74").ToString
                TextBox5.Text = data_row3("taa10").ToString
                TextBox8.Text = data_row3("taa76").ToString

                ComboBox5.Text = data_row3("taa57").ToString
                ' Setting TextBox19 may raise TextChanged, which rebuilds Label27. The next line
                ' then overwrites Label27 with the stored taa18, so the saved wording wins.
                TextBox19.Text = data_row3("taa17").ToString
                Label27.Text = data_row3("taa18").ToString
                DateTimePicker3.Text = data_row3("taa29").ToString
                Label24.Text = data_row3("taa77").ToString
                DateTimePicker1.Text = data_row3("taa15").ToString
                DateTimePicker2.Text = data_row3("taa14").ToString
                DateTimePicker4.Text = data_row3("taa33").ToString

                Dim condition As String
                condition = "شروط"
                strSQL4 = "select * from drarador012 where taa01 = @taa01 and taa28 = @taa28"

                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@taa01", tt1)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@taa28", condition)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1

                ' The grid is cleared first so that tx4 is also the index of the grid row just
                ' added.
                DataGridView1.Rows.Clear()
                For tx4 As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(tx4)
                    DataGridView1.Rows.Add()
                    DataGridView1.Item(0, tx4).Value = data_row4("taa23")
                    DataGridView1.Item(1, tx4).Value = data_row4("taa24")
                Next


                Dim noties As String
                noties = "ملاحظات"
                strSQL4 = "select * from drarador012 where taa01 = @taa01 and taa28 = @taa28"

                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@taa01", tt1)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@taa28", noties)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1

                DataGridView2.Rows.Clear()
                ' Same pattern for the notes grid, with columns taken from taa25 and taa26.
                For tx5 As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(tx5)
                    DataGridView2.Rows.Add()
                    DataGridView2.Item(0, tx5).Value = data_row4("taa25")
                    DataGridView2.Item(1, tx5).Value = data_row4("taa26")
                Next
                ' Reads the header row, data_row3, not the last note row.
                ToolStripLabel4.Text = data_row3("taa27").ToString
                now_count = Val(data_row3("taa01"))
                ToolStripLabel5.Visible = False

            End If
            ' Runs even when no header was found, recolouring whatever rows the grids still hold.
            coloring_rows_DataGridView(DataGridView1)
            coloring_rows_DataGridView(DataGridView2)
        Catch ex As Exception
            ' Any failure, whether in a query or a value a control rejects, stops the rest of the
            ' fill.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3203")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try

            ' Anything other than OK leaves before any database access.
            If MessageBox.Show("هل تريد حذف العقد بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' The number is looked up as the save and the edit store it, unpadded (4, not "000004"),
            ' as browse, Form108 and Form161 read it.
            nnb = Val(bba)
            snnb = nnb

            ' Matches every row kind for this number, not only the header; the deletion below runs
            ' only if at least one row exists.
            strSQL3 = "select * from drarador012 where taa01 = @taa01 "

            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", snnb)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count() - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' Passes the table, key column, number, and the taa88 column with value "2" to
                ' delet_record4.
                delet_record4("drarador012", "taa01", snnb, "taa88", "2")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3199")
        End Try

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' A new Form111 is shown modelessly on each click, so repeated clicks open separate
        ' windows.
        Dim nfo55 As New Form111
        nfo55.Text = "افتراضيات عقد البيع"
        nfo55.Show()
    End Sub

    Private Sub TextBox19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox19.TextChanged
        Try
            Dim mm As String
            Dim st As String

            ' Val turns empty or non-numeric text into 0; the word that Get_String_A returns picks
            ' the layout below.
            st = Get_String_A(Val(TextBox19.Text.Trim))
            ' For one and two, the number word is left out and only the fixed word followed
            ' directly by bas42 appears, with no space between them.
            If st = "واحد" Then
                Label27.Text = "فقط" & bas42
            ElseIf st = "إثنـين" Then
                Label27.Text = "فقط" & bas42
            ElseIf st = "ثلاثة" Or st = "أربعة" Or st = "خمسة" Or st = "ستة" Or st = "سبعة" Or st = "ثمانية" Or st = "تسعة" Or st = "عشره" Then
                mm = bas42
                Label27.Text = st & " " & mm & " " & "فقط"
            Else
                mm = bas42
                Label27.Text = st & " " & mm & " " & "فقط"

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2670")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2. Only the value is bound as a
    ''' parameter; the names are joined into the SQL text. The connection opens before Try, so a
    ''' failure to open reaches the caller, while a failed delete shows R1039 and the connection is
    ''' still closed.
    ''' </summary>
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQL As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim cmd As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", t2)
        Try
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1039")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' There is no WHERE clause, so every row in table_name is removed. It uses the same open and
    ''' close pattern as delet_caltevik.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQL As String = "delete from " & table_name
        Dim cmd As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        Try
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
