' Drives a report form that reads and writes the drarador38 table, where the rows for one report
' number share taa01 and taa39 marks the row kind. Every navigation path goes through lod_card:
' the first, last, previous, next and typed-number handlers all work out a number and pass it in,
' and delete reloads the same number afterwards. The number shown in ToolStripTextBox1 is copied
' into the shared field bba, and the delete handler uses that copy. The dooo1 flag is shared
' between lod_card and the TextBox6 TextChanged handler so that filling the box from the database
' does not start a customer search.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms


Imports System.Drawing.Imaging
Imports System.Management

Imports System.Resources
Imports DevComponents.DotNetBar
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Permissions
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Data.SqlTypes
Imports System.Data.Sql
Imports System.Media
Imports System.Data.Common


Partial Public Class Form213
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads report t1 from drarador38. The header row has taa39 = '1', and the rows with '2' and '3'
    ''' fill DataGridView2 and DataGridView1. With no header row, the form is reset to a blank new
    ''' report numbered t1. Errors are shown in a message box, not rethrown.
    ''' </summary>
    Public Sub lod_card(ByVal t1 As Integer)
        Try
            ' Zero, negative and non-numeric input (Val returns 0) become 1, so Previous pressed
            ' on report 1 stays on report 1.
            If t1 <= 0 Then t1 = 1

            boi = "o"

            strSQL7 = "select * from drarador38 where taa01 = '" & t1 & "' and taa39 = '1' "
            data_adapter7 = New SqlDataAdapter(strSQL7, CSUD)
            data_set7 = New DataSet
            data_adapter7.Fill(data_set7)
            ' If several header rows share this number, the last one returned is used.
            kk7 = (data_set7.Tables(0).Rows.Count) - 1
            If kk7 >= 0 Then
                data_row7 = data_set7.Tables(0).Rows(kk7)
                ' Val turns the stored value into a number, so the box shows a plain number such
                ' as 12 rather than padded text.
                ToolStripTextBox1.Text = Val(data_row7("taa01"))
                ' bba keeps the loaded number for the delete handler, even if the text box is
                ' edited afterwards.
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = data_row7("taa02")
                ToolStripLabel5.Visible = False

                TextBox5.Text = data_row7("taa03")
                TextBox11.Text = data_row7("taa04")
                Label56.Text = data_row7("taa05")
                Label57.Text = data_row7("taa06")
                ' Raising dooo1 makes the TextChanged handler for TextBox6 return at once instead
                ' of searching customers for the loaded name; the handler lowers the flag itself.
                dooo1 = "1"
                TextBox6.Text = data_row7("taa07")
                ' The flag is lowered here too because TextChanged does not fire when the new text
                ' equals the old text, and a flag left at "1" would swallow the user's next edit.
                dooo1 = "0"
                TextBox3.Text = data_row7("taa08")
                TextBox4.Text = data_row7("taa09")
                Label38.Text = data_row7("taa10")
                Label37.Text = data_row7("taa11")
                Label52.Text = data_row7("taa12")
                Label59.Text = data_row7("taa13")
                Label60.Text = data_row7("taa49")

                ComboBox4.Text = data_row7("taa14")
                ' Codes 1 to 4 are replaced by their display text; any other value stays in the
                ' combo as the raw code assigned just above.
                If data_row7("taa14") = "1" Then
                    ComboBox4.Text = "صيانة خارجية"
                ElseIf data_row7("taa14") = "2" Then
                    ComboBox4.Text = "صيانة داخلية"
                ElseIf data_row7("taa14") = "3" Then
                    ComboBox4.Text = "تحكم عن بعد - انترنيت"
                ElseIf data_row7("taa14") = "4" Then
                    ComboBox4.Text = "هاتف"
                End If

                ' Only the codes N, U and A are mapped; for any other code ComboBox6 keeps its
                ' previous text.
                If data_row7("taa15") = "N" Then
                    ComboBox6.Text = "زيارة دورية"
                ElseIf data_row7("taa15") = "U" Then
                    ComboBox6.Text = "زيارة طارئة"
                ElseIf data_row7("taa15") = "A" Then
                    ComboBox6.Text = "زيارة عادية"
                End If

                Label35.Text = data_row7("taa16")
                Label1.Text = data_row7("taa17")
                Label9.Text = data_row7("taa18")
                Label46.Text = data_row7("taa19")
                Label34.Text = data_row7("taa20")
                Label47.Text = data_row7("taa21")
                Label50.Text = data_row7("taa22")

                Label21.Text = data_row7("taa23")
                Label32.Text = data_row7("taa24")
                Label16.Text = data_row7("taa25")
                Label15.Text = data_row7("taa26")
                Label19.Text = data_row7("taa27")
                Label43.Text = data_row7("taa28")
                Label41.Text = data_row7("taa29")
                Label40.Text = data_row7("taa30")

                DateTimePicker1.Text = data_row7("taa31")
                Dim oo7 As String = data_row7("taa32")
                ' DateTime.Parse uses the current culture, and a value it cannot read throws to
                ' the handler below, leaving the form only partly filled.
                DateTimePicker2.Value = DateTime.Parse(oo7)
                If data_row7("taa33") = "1" Then
                    CheckBox7.Checked = True
                Else
                    CheckBox7.Checked = False
                End If

                TextBox7.Text = data_row7("taa45")
                TextBox2.Text = data_row7("taa46")
                TextBox8.Text = data_row7("taa55")
                TextBox9.Text = data_row7("taa56")

                ' Same pattern as ComboBox4: codes 1 to 3 get display text, and any other code
                ' stays as the raw value.
                ComboBox5.Text = data_row7("taa47")
                If data_row7("taa47") = "1" Then
                    ComboBox5.Text = "تقرير مغلق"
                ElseIf data_row7("taa47") = "2" Then
                    ComboBox5.Text = "تقرير مفتوح صيانة"
                ElseIf data_row7("taa47") = "3" Then
                    ComboBox5.Text = "تقرير مفتوح عميل"
                End If

                TextBox14.Text = data_row7("taa48")

                ComboBox2.Text = data_row7("taa50")

                ' load sub form 1
                DataGridView2.Rows.Clear()
                ' Rows with taa39 = '2' are the detail lines for the second grid, read from the
                ' same table and the same report number.
                strSQL4 = "select * from drarador38 where taa01 = '" & t1 & "' and taa39 = '2' "
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = (data_set4.Tables(0).Rows.Count) - 1
                For mm As Integer = 0 To kk4
                    ' All rows are added in one call on the first pass; with no detail rows kk4 is
                    ' -1, the loop does not run and the grid stays empty.
                    If mm = 0 Then Me.DataGridView2.Rows.Add(kk4 + 1)
                    data_row4 = data_set4.Tables(0).Rows(mm)
                    DataGridView2.Rows(mm).Cells("Column1").Value = data_row4("taa34")

                    If data_row4("taa35") = "1" Then
                        DataGridView2.Rows(mm).Cells("Column2").Value = True
                    Else
                        DataGridView2.Rows(mm).Cells("Column2").Value = False
                    End If

                    If data_row4("taa36") = "1" Then
                        DataGridView2.Rows(mm).Cells("Column3").Value = True
                    Else
                        DataGridView2.Rows(mm).Cells("Column3").Value = False
                    End If

                    If data_row4("taa37") = "1" Then
                        DataGridView2.Rows(mm).Cells("Column4").Value = True
                    Else
                        DataGridView2.Rows(mm).Cells("Column4").Value = False
                    End If

                    DataGridView2.Rows(mm).Cells("Column5").Value = data_row4("taa38")
                Next mm
                ' Coloring and numbering run only after every row exists, so they cover the whole
                ' grid.
                coloring_rows_DataGridView(DataGridView2)
                AutoNumberDataGridRows(DataGridView2)

                ' load sub form 2
                DataGridView1.Rows.Clear()
                ' Rows with taa39 = '3' fill the first grid in the same way, using columns taa40
                ' to taa44.
                strSQL4 = "select * from drarador38 where taa01 = '" & t1 & "' and taa39 = '3' "
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = (data_set4.Tables(0).Rows.Count) - 1
                For mm As Integer = 0 To kk4
                    If mm = 0 Then Me.DataGridView1.Rows.Add(kk4 + 1)
                    data_row4 = data_set4.Tables(0).Rows(mm)
                    DataGridView1.Rows(mm).Cells("Column10").Value = data_row4("taa40")

                    If data_row4("taa41") = "1" Then
                        DataGridView1.Rows(mm).Cells("Column11").Value = True
                    Else
                        DataGridView1.Rows(mm).Cells("Column11").Value = False
                    End If

                    If data_row4("taa42") = "1" Then
                        DataGridView1.Rows(mm).Cells("Column12").Value = True
                    Else
                        DataGridView1.Rows(mm).Cells("Column12").Value = False
                    End If

                    If data_row4("taa43") = "1" Then
                        DataGridView1.Rows(mm).Cells("Column13").Value = True
                    Else
                        DataGridView1.Rows(mm).Cells("Column13").Value = False
                    End If

                    DataGridView1.Rows(mm).Cells("Column14").Value = data_row4("taa44")
                Next mm
                coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)
            Else
                ' No header row exists, so the requested number is kept as the number of a new
                ' report, and the current user_name is shown as its author.
                ToolStripTextBox1.Text = t1
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = user_name
                ToolStripLabel5.Visible = True

                TextBox5.Text = ""
                TextBox11.Text = ""
                Label56.Text = ""
                Label57.Text = ""
                TextBox6.Text = ""
                TextBox3.Text = ""
                TextBox4.Text = ""
                Label38.Text = ""
                Label37.Text = ""
                Label52.Text = ""
                Label59.Text = ""
                Label60.Text = ""

                ' Items(0) throws if the combo has no items, and the catch below then stops the
                ' reset at this point.
                ComboBox4.Text = ComboBox4.Items(0)
                ComboBox6.Text = ComboBox6.Items(0)
                Label35.Text = ""
                Label1.Text = ""
                Label9.Text = ""
                Label46.Text = ""
                Label34.Text = ""
                Label47.Text = ""
                Label50.Text = ""

                Label21.Text = ""
                Label32.Text = ""
                Label16.Text = ""
                Label15.Text = ""
                Label19.Text = ""
                Label43.Text = ""
                Label41.Text = ""
                Label40.Text = ""


                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now

                CheckBox7.Checked = True
                TextBox7.Text = ""
                TextBox2.Text = ""
                ComboBox5.Text = ComboBox5.Items(0)
                TextBox14.Text = ""

                ComboBox2.Text = ""

                ' load sub form 1
                DataGridView2.Rows.Clear()
                ' For a new report the first cell of each grid row is filled from libraa15 rows
                ' whose taa01 is '1', giving a preset list of entries.
                strSQL2 = "select * from libraa15 where taa01 ='1' "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = (data_set2.Tables(0).Rows.Count) - 1
                If kk2 >= 0 Then
                    Me.DataGridView2.Rows.Add(kk2 + 1)
                    For k As Integer = 0 To kk2
                        DataGridView2.Rows(k).Cells(0).Value = data_set2.Tables(0).Rows(k)("taa02")
                    Next k
                    data_set2.Reset()
                Else
                    ' When there are no presets the grid still gets 50 empty rows to type into.
                    DataGridView2.Rows.Add(50)
                End If
                coloring_rows_DataGridView(DataGridView2)
                AutoNumberDataGridRows(DataGridView2)

                ' load sub form 2
                DataGridView1.Rows.Clear()
                ' The first grid gets its presets from libraa15 rows whose taa01 is '2'.
                strSQL2 = "select * from libraa15 where taa01 ='2' "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = (data_set2.Tables(0).Rows.Count) - 1
                If kk2 >= 0 Then
                    Me.DataGridView1.Rows.Add(kk2 + 1)
                    For k As Integer = 0 To kk2
                        DataGridView1.Rows(k).Cells(0).Value = data_set2.Tables(0).Rows(k)("taa02")
                    Next k
                    data_set2.Reset()
                Else
                    DataGridView1.Rows.Add(50)
                End If
                coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4212")
        End Try
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            ' Takes the lowest taa01 in libraa02, because the rows are sorted ascending and row 0
            ' is read, and loads that report.
            strSQL4 = "select * from libraa02 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = (data_set4.Tables(0).Rows.Count) - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(0)
                Dim g1 As Integer = data_row4("taa01")
                lod_card(g1)

            Else ' create a new record
                ' With libraa02 empty this hands over to the click handler of ToolStripButton1.
                ToolStripButton1_Click(sender, e)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4213")
        End Try
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL4 = "select * from libraa02 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = (data_set4.Tables(0).Rows.Count) - 1
            If kk4 >= 0 Then
                ' The last row of the ascending sort holds the highest taa01, so this loads the
                ' last report.
                data_row4 = data_set4.Tables(0).Rows(kk4)
                Dim g1 As Integer = data_row4("taa01")
                lod_card(g1)

            Else ' create a new record
                ToolStripButton1_Click(sender, e)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4214")
        End Try
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        ' Goes back one number; lod_card clamps anything below 1, so the result never drops under
        ' 1.
        lod_card(Val(ToolStripTextBox1.Text.Trim) - 1)

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            Dim d_card As Integer
            strSQL4 = "select * from libraa02 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = (data_set4.Tables(0).Rows.Count) - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ' d_card becomes the highest taa01 in libraa02; if the table is empty it stays 0
                ' and Next does nothing.
                d_card = Val(data_row4("taa01"))
            End If
            ' Moves forward only while a higher number exists: with a highest value of 7 and the
            ' current number 6 it loads 7, and on 7 it stays put.
            If d_card >= (Val(ToolStripTextBox1.Text.Trim) + 1) Then
                lod_card(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4215")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try

            ' Nothing is changed unless the user confirms with OK.
            If MessageBox.Show("هل تريد حذف التقرير بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then

                ' delete the report
                delet_record1("drarador38", "taa01", bba)

                ' update the status of the visit
                update_record1("drarador46", "taa23", "1", "taa01", Val(TextBox5.Text.Trim))

                MsgBox("تم حذف التقرير بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                ' Reloading the deleted number finds no header row, so the form resets to a blank
                ' new report that keeps the same number.
                lod_card(bba)
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4216")
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = ChrW(13) Then
            ' Character 13 is Enter; it loads whatever number is typed.
            lod_card(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub

    Private Sub ToolStripTextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Leave
        ' Leaving the box loads the typed number too, so pressing Enter and then moving focus
        ' loads it a second time.
        lod_card(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Each click opens another independent, non-modal Form214.
        Dim ee As New Form214
        ee.Show()
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        Try

            ' Set by lod_card while it fills TextBox6 from the database; the handler clears it and
            ' skips the search once.
            If dooo1 = "1" Then
                dooo1 = "0"
                Exit Sub
            End If
            Dim CustName As String = TextBox6.Text.Trim
            ListView1.Items.Clear()
            If CustName = "" Then
                ListView1.Visible = False
                Exit Sub
            End If

            strSQL3 = "select * from drarador45 where taa06 = @CustName "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@CustName", CustName)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Exactly one exact match on taa06 means the name is already complete, so the
            ' suggestion list is hidden; no match or more than one match goes on to the partial
            ' search.
            If kk3 = 0 Then
                ListView1.Visible = False
                Exit Sub
            End If

            ' The parameter is wrapped in wildcards on the server, so typing "ab" lists every
            ' taa06 containing "ab", newest taa27 first.
            strSQL3 = "select * from drarador45 where taa06 like '%' + @CustName + '%' order by taa27 DESC"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@CustName", CustName)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' With no partial matches focus returns to the box with the caret at the end, and the
            ' list stays hidden.
            If kk3 < 0 Then
                TextBox6.Focus()
                TextBox6.SelectionStart = TextBox6.Text.Length
                TextBox6.SelectionLength = 0
                ListView1.Visible = False
            ElseIf kk3 >= 0 Then
                For i As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    ' Each item shows taa06, with taa07, taa01 and taa27 as sub-items in that
                    ' order.
                    Me.item = ListView1.Items.Add(data_row3("taa06"))
                    item.SubItems.Add(data_row3("taa07"))
                    item.SubItems.Add(data_row3("taa01"))
                    item.SubItems.Add(data_row3("taa27"))
                Next i
                ListView1.Visible = True
                ListView1.BringToFront()
            End If

            ' ttt switches between 1 and 2, so rows 0, 2, 4 are LemonChiffon and rows 1, 3, 5 are
            ' white.
            Dim ttt As Integer = 1
            Try
                For r As Integer = 0 To ListView1.Items.Count - 1
                    If ttt = 1 Then
                        ListView1.Items(r).BackColor = Color.LemonChiffon
                        ttt = 2
                    ElseIf ttt = 2 Then
                        ListView1.Items(r).BackColor = Color.White
                        ttt = 1
                    End If
                Next r
                ttt = 1
            Catch ex As Exception
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4244")
        End Try
    End Sub

    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        ' Character 27 is Escape; clearing the text fires TextChanged, which finds the empty name
        ' and hides the list as well.
        If e.KeyChar = Chr(27) Then
            If ListView1.Visible = True Then
                ListView1.Visible = False
            End If
            TextBox6.Text = ""
        End If
    End Sub

End Class
