' Shows one record of drarador012: a head row plus any number of rows of two other kinds, all
' sharing the same taa01 number and told apart by the marker text in taa28. lood fills the
' controls and both grids from those rows and stores the number in bba, which the delete button
' later reads. The date handlers keep DateTimePicker1 and mmda in step with the start date,
' duration, unit and TextBox20. Most of the working state (strSQL3/4, the adapters and data sets,
' nnb, bba, mmda, CSUD) is shared outside this class part. The two delet_ helpers run standalone
' DELETE commands on their own connection.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Microsoft.Reporting.WinForms
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Form144
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Current row while the grids are filled in lood, shared by the grid loops.
    ''' </summary>
    Dim data_row4 As DataRow

    ''' <summary>
    ''' Index of the last row of data_set4; it is -1 when no rows match, so the grid loops run zero
    ''' times.
    ''' </summary>
    Dim kk4 As Integer
    ''' <summary>
    ''' Keeps the taa01 value as the row holds it, while nnb and ToolStripTextBox1 get it through
    ''' Val.
    ''' </summary>
    Public nnmbn As String
    ''' <summary>
    ''' Stored taa72 flag; "1" shows Label83.
    ''' </summary>
    Dim old_chz As String
    ''' <summary>
    ''' Loads the record whose taa01 equals tt1. The fields come from the head row, then the grids
    ''' come from the rows with the other two markers. If no head row matches, the controls keep
    ''' their previous values and only the grid colouring runs.
    ''' </summary>
    Sub lood(tt1 As String)
        Try
            Dim a As String = "رأس"
            ' tt1 is passed as a parameter, while the marker in a is joined into the SQL as a
            ' quoted literal.
            strSQL3 = "select * from drarador012 where taa01 = @tt1 and taa28 = '" & a & "'"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@tt1", tt1)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' If several head rows share the number, the last one returned is the one shown.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)

                nnb = Val(data_row3("taa01"))
                nnmbn = data_row3("taa01")
                ToolStripTextBox1.Text = Val(data_row3("taa01"))
                bba = ToolStripTextBox1.Text
                ComboBox1.Text = data_row3("taa02")
                ComboBox2.Text = data_row3("taa03")
                ComboBox3.Text = data_row3("taa04")
                TextBox2.Text = data_row3("taa05")
                TextBox1.Text = data_row3("taa06")
                ComboBox8.Text = data_row3("taa73")
                TextBox4.Text = data_row3("taa74")
                TextBox5.Text = data_row3("taa10")
                TextBox8.Text = data_row3("taa76")
                TextBox6.Text = data_row3("taa77")
                TextBox7.Text = data_row3("taa78")
                TextBox9.Text = data_row3("taa79")
                TextBox11.Text = data_row3("taa80")
                TextBox10.Text = data_row3("taa81")
                TextBox12.Text = data_row3("taa82")
                TextBox14.Text = data_row3("taa83")
                TextBox13.Text = data_row3("taa84")
                TextBox15.Text = data_row3("taa85")
                TextBox17.Text = data_row3("taa86")
                TextBox16.Text = data_row3("taa87")
                ComboBox4.Text = data_row3("taa07")
                ComboBox5.Text = data_row3("taa57")
                ComboBox7.Text = data_row3("taa75")
                TextBox24.Text = data_row3("taa90")
                TextBox18.Text = data_row3("taa11")
                ComboBox6.Text = data_row3("taa12")
                ' If this changes TextBox20, its TextChanged runs the recalculation too, so it is set
                ' before the stored end date below.
                TextBox20.Text = data_row3("taa37")
                DateTimePicker2.Text = data_row3("taa14")
                ' DateTimePicker2 is set first, which can run the end-date calculation. The stored
                ' end date then overwrites the computed one, so the saved value is what appears.
                DateTimePicker1.Text = data_row3("taa15")
                TextBox19.Text = data_row3("taa17")
                ' Setting TextBox19 just before rebuilds Label27 from the amount; this line then
                ' replaces that text with the stored taa18.
                Label27.Text = data_row3("taa18")
                TextBox23.Text = data_row3("taa91")
                DateTimePicker3.Text = data_row3("taa29")
                old_chz = data_row3("taa72")
                If old_chz = "1" Then
                    Label83.Visible = True
                Else
                    Label83.Visible = False
                End If
                ' Both check boxes are ticked only when the stored text is exactly "1"; any other
                ' value leaves them clear.
                If data_row3("taa89") = "1" Then
                    CheckBox1.Checked = True
                Else
                    CheckBox1.Checked = False
                End If
                If data_row3("taa36") = "1" Then
                    CheckBox2.Checked = True
                Else
                    CheckBox2.Checked = False
                End If

                Dim b As String = "شروط"
                strSQL4 = "select * from drarador012 where taa01 = @tt1 and taa28 = '" & b & "'"
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@tt1", tt1)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                ' The grid is cleared first so a reload does not append to the previous record's
                ' rows, and so row t of the data set lines up with grid row t.
                DataGridView1.Rows.Clear()

                For t = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(t)
                    DataGridView1.Rows.Add()
                    DataGridView1.Item(0, t).Value = data_row4("taa23")
                    DataGridView1.Item(1, t).Value = data_row4("taa24")
                Next t

                Dim c As String = "ملاحظات"
                strSQL4 = "select * from drarador012 where taa01 = @tt1 and taa28 = '" & c & "'"
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@tt1", tt1)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                DataGridView2.Rows.Clear()
                For i = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    DataGridView2.Rows.Add()
                    DataGridView2.Item(0, i).Value = data_row4("taa25")
                    DataGridView2.Item(1, i).Value = data_row4("taa26")
                Next i

                ToolStripLabel4.Text = data_row3("taa27")
                ' now_count is set only when a head row was found.
                now_count = Val(data_row3("taa01"))
                ToolStripLabel5.Visible = False
            End If
            ' The colouring runs whether or not a record was found.
            coloring_rows_DataGridView(DataGridView1)
            coloring_rows_DataGridView(DataGridView2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3203")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            ' Nothing runs unless the user confirms with OK.
            If MessageBox.Show("هل تريد حذف العقد بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1 _
                                         , MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
                ' The number is looked up as the save and the edit store it, unpadded (4, not "000004"),
                ' as browse, Form108 and Form161 read it.
                nnb = Val(bba)
                snnb = nnb
                strSQL3 = "select * from drarador012 where taa01 = @snnb "
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@snnb", snnb)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' The lookup only gates the delete. delet_record4 is given the table, the column
                ' and the number rather than the fetched row, and it runs only when at least one
                ' row carries that number.
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    delet_record4("drarador012", "taa01", snnb)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3199")
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        ' Each click opens a new, non-modal Form111 instance.
        Dim Form111 As New Form111
        Form111.Show()
    End Sub

    Private Sub ToolStripButton10_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripButton10.ButtonClick
    End Sub

    ''' <summary>
    ''' Works out the end date from the start date, the duration in TextBox18 and the unit in
    ''' ComboBox6. Val turns empty or non-numeric text into 0. If ComboBox6 holds neither unit text
    ''' nor is empty, nothing changes.
    ''' </summary>
    Private Sub DateTimePicker2_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker2.ValueChanged
        Try
            If ComboBox6.Text = "يوم" Or ComboBox6.Text = "" Then
                ' With an empty unit the duration counts as days, so the end date is the start
                ' date plus N days, with no day taken off.
                DateTimePicker1.Value = DateTimePicker2.Value.AddDays(Val(TextBox18.Text.Trim))
                ' mmda is the end date moved back by the number of days in TextBox20, as yyyy/MM/dd
                ' text like the other stored dates (Form108 compares it with today's as text).
                mmda = Format(DateTimePicker1.Value.AddDays(Val(TextBox20.Text.Trim) * -1), "yyyy/MM/dd")
            ElseIf ComboBox6.Text = "شهر" Then
                ' Month unit: add N months, then step back one day. For example, a start on the
                ' 15th with N = 3 ends on the 14th three months later, and mmda is then moved back
                ' another TextBox20 days.
                DateTimePicker1.Value = DateTimePicker2.Value.AddMonths(Val(TextBox18.Text.Trim))
                DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
                mmda = Format(DateTimePicker1.Value.AddDays(Val(TextBox20.Text.Trim) * -1), "yyyy/MM/dd")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3200")
        End Try
    End Sub

    Private Sub TextBox20_TextChanged(sender As Object, e As EventArgs) Handles TextBox20.TextChanged
        ' Both text boxes reuse the date handler so that editing the duration or the day count
        ' recomputes DateTimePicker1 and mmda; the handler ignores sender and e.
        Call DateTimePicker2_ValueChanged(sender, e)
    End Sub

    Private Sub TextBox18_TextChanged(sender As Object, e As EventArgs) Handles TextBox18.TextChanged
        Call DateTimePicker2_ValueChanged(sender, e)
    End Sub

    Private Sub TextBox19_TextChanged(sender As Object, e As EventArgs) Handles TextBox19.TextChanged
        Try
            Dim a As String
            ' Get_String_A turns the amount into words, and Label27 is built from those words and
            ' the text in bas42.
            Dim aa As String = Get_String_A(Val(TextBox19.Text.Trim))
            ' For these two word results the label drops the number words and shows only the
            ' leading text with bas42. Every other result, whatever the branch, gets the words, a
            ' space, bas42 and the trailing text.
            If aa = "واحد" Then
                Label27.Text = "فقط" & bas42
            ElseIf aa = "إثنـين" Then
                Label27.Text = "فقط" & bas42
            ElseIf aa = "ثلاثة" Or aa = "أربعة" Or aa = "خمسة" Or aa = "ستة" Or aa = "سبعة" Or aa = "ثمانية" Or aa = "تسعة" Or aa = "عشره" Then
                a = bas42
                Label27.Text = aa & " " & a & " فقط"
            Else
                a = bas42
                Label27.Text = aa & " " & a & " فقط"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2670")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the rows of table_name where column t1 equals t2. Only the value is a parameter,
    ''' while the table and column names are joined into the SQL text. Open sits outside the Try, so
    ''' a failure to connect reaches the caller, while a failed delete is shown in a message and the
    ''' connection is still closed in Finally.
    ''' </summary>
    Public Sub delet_caltevik(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()

        Dim strSTM As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim cmdAdd As New SqlClient.SqlCommand(strSTM, oCmd.Connection)
        cmdAdd.Parameters.AddWithValue("@t2", t2)
        Try
            cmdAdd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1039")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name, with no condition. Connection and errors are handled as in
    ''' delet_caltevik.
    ''' </summary>
    Public Sub delet_hamzaphp(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()

        Dim strSTM As String = "delete from " & table_name
        Dim cmdAdd As New SqlClient.SqlCommand(strSTM, oCmd.Connection)
        Try
            cmdAdd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
