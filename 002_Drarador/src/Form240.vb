' Fills the filter lists of a report screen from lookup tables when it loads, keeps its date
' ranges in step with buttons and a period list, and offers a restricted bulk recalculation of one
' bill column. Load reads libraa24, libraa17, drarador026 and stores1 into ComboBox2, ComboBox1,
' ComboBox3 and ComboBox5, putting an all-entries item first in three of them, and locks the
' branch and store filters when uc172 or uc135 name a specific value. Picking an entry in
' ComboBox1 copies that period's start and end dates into DateTimePicker3 and DateTimePicker4,
' which CheckBox8 enables and disables together with the list. Button5 walks the bill2 rows with
' one fixed bill84 value, computes a percentage for each row and writes it back one row at a time
' through update_record15. The adapters, data sets, rows, SQL strings and kk counters are form
' fields reused across handlers, and each kk holds the last row index, or -1 when a query returns
' nothing.
Imports System.Data.OleDb
Imports System.Globalization.DateTimeFormatInfo
Imports QRCoder
Imports JbsaPrintDataGridView
Imports System.Data.SqlClient
Partial Public Class Form240
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button5 As System.Windows.Forms.Button

    ''' <summary>
    ''' Colour table handed to the toolstrip renderer in Form240_Load.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set5 As DataSet
    Dim data_set4 As DataSet
    Dim data_set3 As DataSet
    Dim data_set1 As DataSet
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row1 As DataRow
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL1 As String
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk1 As Integer
    Dim card1, card2, card3, card4, card5, card6, card7, card8, card9, card10, card11, card12 As String
    Dim accc1, accc2, accc3, accc4, accc5, accc6, accc7, accc8, accc9, accc10, accc11, accc12 As String
    Dim amount1, amount2, amount3, amount4, amount5, amount6, amount7, amount8, amount9, amount10, amount11, amount12 As Decimal

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            strSQL5 = "select * from bill2 where bill84='تطبيقات'"
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_set5 = New DataSet()
            data_adapter5.Fill(data_set5)
            ' kk5 is the last row index, so an empty result gives -1 and leads to the no-bills
            ' message instead of the loop.
            kk5 = data_set5.Tables(0).Rows.Count - 1
            If kk5 >= 0 Then
                Dim ckn As Decimal
                Dim ckn1 As Decimal
                For i5 = 0 To kk5
                    data_row5 = data_set5.Tables(0).Rows(i5)
                    ' Val reads only the leading numeric part of the field text and gives 0 when
                    ' there is none, so a non-numeric bill120 or bill104 produces a zero result
                    ' rather than an error.
                    ckn = Val(data_row5("bill120"))
                    ' The result is bill104 times bill120 percent: for example, bill104 = 200 and
                    ' bill120 = 15 give 200 * 15 / 100 = 30, which is written to bill123.
                    ckn1 = CDec(Val(data_row5("bill104"))) * ckn / 100
                    ' The value is formatted with the countn format string and parsed back through
                    ' Double, so the stored amount keeps only the digits that format keeps.
                    ckn1 = CDbl(ckn1.ToString(countn))
                    ' Each row opens its own connection. A failed row is reported inside
                    ' update_record15 and then stops the loop, so the success message below
                    ' does not appear.
                    update_record15("bill2", "bill123", ckn1, "serial", data_row5("serial"))
                Next i5
                ' Reached only after every row's update has returned without an exception.
                MsgBox("تم التحديث بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
            Else
                MsgBox("لا يوجد فواتير", vbInformation + vbMsgBoxRight, "تنبيه")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5493")
        End Try
    End Sub
    ''' <summary>
    ''' Runs one UPDATE that sets column t1 to t2 on every row of table_name whose column t3 equals
    ''' t4. The table and column names are spliced into the statement text and only the two values
    ''' are parameters, so callers must pass real names. A Nothing value for t2 or t4 is sent as an
    ''' empty string, and Button5 passes a Decimal that becomes a String at the call.
    ''' </summary>
    Sub update_record15(ByVal table_name As String, ByVal t1 As String,
                     ByVal t2 As String, ByVal t3 As String,
                     ByVal t4 As String)
        Dim Str As String
        ' oCmd only carries the connection opened here, and the statement itself runs on the
        ' separate oCommand; the Finally block closes that connection whether or not the update
        ' succeeded.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCommand As SqlCommand
        Try
            oCmd.Connection.Open()
            Str = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
            oCommand = New SqlCommand(Str, oCmd.Connection)
            oCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            oCommand.Parameters.AddWithValue("@t4", If(t4, ""))
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5494")
            ' After its own message the exception is rethrown, so in Button5 the outer Catch shows
            ' a second message as well.
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub CheckBox8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox8.CheckedChanged
        Try
            ' The period list and its two date pickers are always enabled or disabled together.
            If CheckBox8.Checked = True Then

                ComboBox1.Enabled = True

                DateTimePicker3.Enabled = True
                DateTimePicker4.Enabled = True
            Else

                ComboBox1.Enabled = False

                DateTimePicker3.Enabled = False
                DateTimePicker4.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5492")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    Private Sub Form240_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' Button5, the bulk recalculation, is visible only when tarkhname equals one of two
            ' fixed user names.
            If tarkhname = "سامي خليل" Or tarkhname = "Master" Then
                Button5.Visible = True
            Else
                Button5.Visible = False
            End If
            ComboBox2.Items.Clear()
            strSQL3 = "select * from libraa24 order by taa01"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                For i3 = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i3)
                    ' The all-entries item is added only together with the first row, so an empty
                    ' libraa24 leaves the list without items even though its text is still set to
                    ' that value below.
                    If i3 = 0 Then
                        ComboBox2.Items.Add("عرض الكل")
                    End If
                    ComboBox2.Items.Add(data_row3("taa02"))
                Next i3
            End If
            ComboBox2.Text = "عرض الكل"
            ComboBox1.Items.Clear()
            strSQL1 = "select * from libraa17 order by taa01"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' ComboBox1 has no all-entries item; its first period becomes the shown text, and an
            ' empty libraa17 leaves the text unchanged.
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox1.Items.Add(data_row1("taa02"))
                If i = 0 Then
                    ComboBox1.Text = ComboBox1.Items(0)
                End If
            Next i
            ComboBox3.Items.Clear()
            strSQL1 = "select * from drarador026 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                If i = 0 Then
                    ComboBox3.Items.Add("عرض الكل")
                End If
                ' close_lan selects which column is shown: "1" or "3" use taa01, "2" uses taa02,
                ' and any other value leaves only the all-entries item in the list.
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox3.Items.Add(data_row1("taa01"))
                ElseIf close_lan = "2" Then
                    ComboBox3.Items.Add(data_row1("taa02"))
                End If
            Next i
            ' An empty uc172, "1" or the all-entries value leaves the branch filter free. Any other
            ' value forces that branch and locks the list.
            If uc172 = "عرض الكل" Or uc172 = "1" Or uc172 = "" Then
                ComboBox3.Text = "عرض الكل"
                ComboBox3.Enabled = True
            Else
                ComboBox3.Text = uc172
                ComboBox3.Enabled = False
            End If
            ' ComboBox4 is only given its text here and no items are loaded into it.
            ComboBox4.Text = "عرض الكل"
            ComboBox5.Items.Clear()
            strSQL1 = "select * from stores1 order by sdef asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                If i = 0 Then
                    ComboBox5.Items.Add("كل المستودعات")
                End If
                ComboBox5.Items.Add(data_row1("sname"))
            Next i
            ' The store filter follows the same rule as the branch filter, driven by uc135 and its
            ' own all-stores value.
            If uc135 = "كل المستودعات" Or uc135 = "1" Or uc135 = "" Then
                ComboBox5.Text = "كل المستودعات"
                ComboBox5.Enabled = True
            Else
                ComboBox5.Text = uc135
                ComboBox5.Enabled = False
            End If
        Catch ex As Exception
            ' A failure in any query skips the rest of Load, so the lists filled after it stay
            ' empty.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5192")
        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Resets the start of the range to ffdate.
        DateTimePicker1.Value = ffdate
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DateTimePicker2.Value = Now
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Button2 and Button3 move the start date one day and copy it to DateTimePicker2, so the
        ' range is always a single day: a start of the 10th becomes the 9th for both pickers after
        ' Button2.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try

            Dim uu As String
            uu = ComboBox1.Text
            ' The period is looked up by its display name taken from ComboBox1.Text.
            strSQL4 = "select * from libraa17 where taa02 = @taa02 order by taa01 "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa02", uu)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                ' The last matching row is used, so if several periods share a name, the one with
                ' the highest taa01 supplies the dates.
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ' The dates are parsed with the current
                ' culture's date format.
                DateTimePicker3.Value = DateTime.Parse(data_row4("taa03"))
                DateTimePicker4.Value = DateTime.Parse(data_row4("taa04"))
            End If
        Catch ex As Exception
            ' If taa04 fails to parse after taa03 succeeded, DateTimePicker3 keeps its new value
            ' while DateTimePicker4 keeps its old one.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5193")
        End Try
    End Sub

End Class
