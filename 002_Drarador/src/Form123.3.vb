' Turns a status choice into a numeric code and maintains the libraa23 rows whose taa02 equals
' data_row11's enumber. Clicking Label148 asks for confirmation, deletes the row whose taa01
' matches Label149's text through delet_record1, then calls lode_ListView2. That routine reloads
' the rows, stripes them and totals their taa03 values into Label144. Each database routine opens
' its own connection from CSUD.
Imports System.Drawing.Printing
Imports System.Threading 'To use the thread functionality
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class Form123
    Inherits System.Windows.Forms.Form

    Private Sub ComboBox10_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox10.SelectedIndexChanged
        ' Five known texts map to codes 0 to 4 in order. Any other text, including empty, falls
        ' back to 0, the same code as the first choice.
        If ComboBox10.Text = "على رأس العمل" Then
            stst01 = 0
        ElseIf ComboBox10.Text = "مستقيل" Then
            stst01 = 1
        ElseIf ComboBox10.Text = "مفصول" Then
            stst01 = 2
        ElseIf ComboBox10.Text = "مجمد" Then
            stst01 = 3
        ElseIf ComboBox10.Text = "متغيب عن العمل" Then
            stst01 = 4
        Else
            stst01 = 0
        End If
    End Sub
    Private Sub Label148_Click(sender As Object, e As EventArgs) Handles Label148.Click
        Try
            If MessageBox.Show("هل تريد حذف الزيادة الحالية؟ ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' When Label149 holds "N", no delete runs, but the list is still reloaded.
            If Label149.Text <> "N" Then
                delet_record1("libraa23", "taa01", Label149.Text)
                MsgBox("لقد تم حذف الزيادة الحالية بنجاح", vbInformation + vbMsgBoxRight + vbOKOnly, "تنبيه")
            End If
            lode_ListView2()
        Catch EX As Exception
            MsgBox(EX.Message, vbExclamation + vbOKOnly, "DorroRio - A5164")
        End Try
    End Sub
    Public Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str_update_record As String
        ' Table and column names are joined into the text, and only the matched value is a
        ' parameter. A Nothing value is sent as an empty string.
        str_update_record = "delete from " & table_name & " where " & t1 & " = @t2 " 'Prepare the overall string
        Dim exe_update_record As New SqlCommand(str_update_record, oCmd.Connection) 'Open new sql command to handle the delete opration
        exe_update_record.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open() 'Open the connection
            exe_update_record.ExecuteNonQuery() 'Run the command
        Catch ex As Exception 'If there is an error then tell me about it
            ' The error is shown here and then rethrown, so the caller does not carry on after a
            ' failed delete.
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A5165")
            Throw
        Finally
            oCmd.Connection.Close() 'At the end close the connection
        End Try
    End Sub
    Public Sub lode_ListView2()
        Try
            ListView2.Items.Clear()
            strSQL3 = "select * from libraa23 where taa02 = @enumber order by taa01"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@enumber", data_row11("enumber").ToString())
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the last row index, so an empty result gives -1 and the Else branch shows 0.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                For IUI As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(IUI)
                    ' The first column is a 1-based row number. The last column keeps taa01, the
                    ' column the delete matches on.
                    Item = ListView2.Items.Add(IUI + 1)
                    Item.SubItems.Add(data_row3.Item("taa03"))
                    Item.SubItems.Add(data_row3.Item("taa05"))
                    Item.SubItems.Add(data_row3.Item("taa01"))
                Next
                Dim yrt As Integer
                yrt = 1
                Try
                    ' yrt alternates between 1 and 2, so rows 0 and 2 get LemonChiffon and row 1
                    ' gets White. Errors here are ignored, so the total is still computed.
                    For mm As Integer = 0 To ListView2.Items.Count - 1
                        If yrt = 1 Then
                            ListView2.Items(mm).BackColor = Color.LemonChiffon
                            yrt = 2
                        ElseIf yrt = 2 Then
                            ListView2.Items(mm).BackColor = Color.White
                            yrt = 1
                        End If
                    Next mm
                    yrt = 1
                Catch ex As Exception

                End Try
                Dim sum01 As Decimal = 0
                ' Val reads the leading number of the taa03 text and gives 0 when there is none,
                ' so "100" and "250.5" total 350.5.
                For j As Integer = 0 To ListView2.Items.Count - 1
                    sum01 = sum01 + Val(ListView2.Items(j).SubItems(1).Text)
                Next
                Label144.Text = CStr(sum01)
            Else
                Label144.Text = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A5167")
        End Try
    End Sub

End Class
