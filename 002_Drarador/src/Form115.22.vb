Imports System.Data.SqlClient
Imports System.IO


Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    Private Sub PictureBox2_Resize(sender As Object, e As EventArgs) Handles PictureBox2.Resize
        Try
            Dim i9 As Integer = PictureBox2.Width
            Dim j9 As Integer = PictureBox2.Height
            ' The size is shown as width X height, for example "640X480".
            Label62.Text = i9 & "X" & j9
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5147")
        End Try
    End Sub
    Private Sub PictureBox5_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox5.MouseDoubleClick
        ButtonX6_Click(sender, e)
    End Sub
    ''' <summary>
    ''' A double-click raises MouseDown twice as well. A right double-click therefore runs ButtonX7
    ''' twice and ButtonX6 once.
    ''' </summary>
    Private Sub PictureBox5_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox5.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ButtonX7_Click(sender, e)
        End If
    End Sub
    Private Sub ButtonX5_Click(sender As Object, e As EventArgs) Handles ButtonX5.Click
        Try
            ' The key must be read before Label60 is cleared below.
            Dim xno As String = Label60.Text
            ' The screen is cleared even if the delete failed, because errors are not passed back
            ' here.
            Delet_record89("drarador_ph03", "taa01", xno)

            ' Both the path and the loaded image are cleared, so nothing stays on display.
            Me.PictureBox5.ImageLocation = ""
            Me.PictureBox5.Image = Nothing
            TextBox12.Text = ""
            TextBox13.Text = ""
            Label60.Text = ""
            Label59.Text = ""
            Label58.Text = ""

            Call shrink_data(data_base_name)
            Process6_Exited(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5732")
        End Try
    End Sub


    Public Sub Delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New System.Data.SqlClient.SqlCommand With {
            .Connection = New System.Data.SqlClient.SqlConnection(CSUD)
        }
        ' Table and column names cannot be sent as parameters, so they are joined into the text.
        ' Only the matched value goes as @t2, and every row whose t1 equals it is removed.
        Dim strSQL As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        ' A Nothing value is sent as DBNull. Under SQL Server's default ANSI_NULLS an "=" test
        ' never matches it, so no row is deleted.
        cmd.Parameters.AddWithValue("@t2", If(t2, CObj(DBNull.Value)))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5733")
        Finally
            ' Runs on success and failure alike, so the connection is always closed.
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click
        Try
            SaveFileDialog1.Title = "حفظ باسم"
            SaveFileDialog1.InitialDirectory = "c:\"
            SaveFileDialog1.Filter = "JPG file|*.jpg"

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim sPath As String = Path.GetDirectoryName(SaveFileDialog1.FileName)
                sPath = sPath & "\"
                Dim sFile As String = Path.GetFileName(SaveFileDialog1.FileName)
                If Not (Me.PictureBox5.Image Is Nothing) Then
                    ' Save(String) takes the format from the image itself, not from the .jpg name.
                    ' With no image, nothing is written and no message appears.
                    Me.PictureBox5.Image.Save(Path.Combine(sPath, sFile))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5734")
        End Try
    End Sub

    Private Sub ButtonX4_Click(sender As Object, e As EventArgs) Handles ButtonX4.Click
        Try
            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5734")
        End Try
    End Sub
    Function chikk1(t1 As String)
        Try
            ' AND binds tighter than OR, so this reads (taa35 and taa36) or (taa39 and taa40). The
            ' same @t1 value fills both places.
            strSQL4 = "select * from drarador50 where taa35 = 'فاتورة مشتريات' and taa36 = @t1 or taa39 = 'فاتورة مشتريات' and taa40 = @t1 order by taa01"
            Dim adapter As New System.Data.SqlClient.SqlDataAdapter(strSQL4, CSUD)
            adapter.SelectCommand.Parameters.AddWithValue("@t1", If(t1, CObj(DBNull.Value)))
            data_adapter4 = adapter
            data_set4 = New System.Data.DataSet
            data_adapter4.Fill(data_set4)
            ' Rows are sorted by taa01, so the last index holds the largest taa01. It is -1 when
            ' nothing matched.
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ' Val keeps only the leading number, so "12A" gives "12" and a non-numeric value
                ' gives "0".
                Dim s2 As String = Val(data_row4.Item("taa01"))
                Return s2
            Else
                Return ""
            End If
        Catch ex As Exception
            ' After an error the function returns Nothing rather than "", so callers must handle
            ' both.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5736")
        End Try
    End Function
    Private Sub ButtonX11_Click(sender As Object, e As EventArgs) Handles ButtonX11.Click
        Try
            ' A blank number opens nothing.
            If Label68.Text.Trim = "" Then
                Exit Sub
            End If
            Dim x9 As New Form256
            ' Set before Show so the value is already in place when the new form opens.
            number = Label68.Text.Trim
            Call x9.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5637")
        End Try
    End Sub

    Private Sub Form115_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Any error while resizing is ignored, so layout problems show no message.
        Try
            ' The Double results are rounded to Integer with banker's rounding. For a width of 801
            ' and a panel of 300: 400.5 - 150 = 250.5, which becomes 250.
            Panel3.Location = New Point(Me.Width / 2 - Panel3.Width / 2, Me.Height / 2 - Panel3.Height / 2)

            GroupBox23.Location = New Point(Me.Width / 2 - GroupBox23.Width / 2, Me.Height / 2 - GroupBox23.Height / 2)
            GroupBox22.Location = New Point(Me.Width / 2 - GroupBox22.Width / 2, Me.Height / 2 - GroupBox22.Height / 2)

        Catch ex As Exception

        End Try
    End Sub
End Class
