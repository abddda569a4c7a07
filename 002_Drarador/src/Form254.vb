' Shows one stored photo from SQL Server and lets the user zoom and drag it. On load, nafz picks
' the table and key column, and lode_pic_120_1 or lode_pic_120_2 gives the key. The last row
' returned supplies the image bytes and the taa02 text. Afterwards nafz is reset to 0 whatever
' happens, so it must be set before each showing. The zoom buttons, double-click and right-click
' scale the picture box, and moving the mouse with a button held moves the box.
Imports System.IO
Imports System.Data.SqlClient


Public Class Form254
    Inherits System.Windows.Forms.Form
    Dim mnuColoring As New MenuColoring
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer


    Dim resizedimage As System.Drawing.Image

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click

    End Sub

    Private Sub Form254_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' When nafz is 1, the photo is looked up by serial in drarador_ph06. A blank key skips
            ' loading, which leaves the box empty.
            If nafz = 1 Then

                If lode_pic_120_1 <> "" Then

                    strSQL20 = "select * from drarador_ph06 where serial = @serial order by serial"

                    data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                    data_adapter20.SelectCommand.Parameters.AddWithValue("@serial", lode_pic_120_1)
                    data_set20 = New DataSet()
                    data_adapter20.Fill(data_set20)
                    ' kk20 is the index of the last row, which is the highest serial because of
                    ' the ordering. For example, 3 rows give 2. No rows give -1, and then nothing
                    ' is shown.
                    kk20 = data_set20.Tables(0).Rows.Count - 1
                    If kk20 >= 0 Then
                        Dim buffer As Byte()
                        ' The photo column must hold a byte array. A null or non-image value
                        ' raises an exception, which the Catch below reports.
                        buffer = data_set20.Tables(0).Rows(kk20).Item("photo")
                        ' The stream is not closed here because Image.FromStream needs it open for
                        ' as long as the image is used.
                        Dim strm As New MemoryStream(buffer)
                        PictureBox5.Image = System.Drawing.Image.FromStream(strm)
                        data_row20 = data_set20.Tables(0).Rows(kk20)
                        Me.TextBox4.Text = data_row20.Item("taa02")

                    End If

                End If
            Else

                ' Any nafz other than 1 loads by taa01 from drarador_ph01, again showing the row
                ' with the highest serial.
                If lode_pic_120_2 <> "" Then
                    ' This branch labels the view with lode_pic_120_1, while the query filters on
                    ' lode_pic_120_2.
                    Me.Label2.Text = lode_pic_120_1
                    strSQL20 = "select * from drarador_ph01 where taa01 = @taa01 order by serial"

                    data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                    data_adapter20.SelectCommand.Parameters.AddWithValue("@taa01", lode_pic_120_2)
                    data_set20 = New DataSet()
                    data_adapter20.Fill(data_set20)
                    kk20 = data_set20.Tables(0).Rows.Count - 1
                    If kk20 >= 0 Then
                        Dim buffer As Byte()
                        buffer = data_set20.Tables(0).Rows(kk20).Item("photo")
                        Dim strm As New MemoryStream(buffer)
                        PictureBox5.Image = System.Drawing.Image.FromStream(strm)
                        data_row20 = data_set20.Tables(0).Rows(kk20)
                        Me.TextBox4.Text = data_row20.Item("taa02")

                    End If

                End If


            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5511")
        Finally
            ' The reset runs even after an error, so the next load takes the taa01 branch unless
            ' nafz is set to 1 again.
            nafz = 0
        End Try


    End Sub

    Private Sub PictureBox5_LoadCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles PictureBox5.LoadCompleted
        PictureBox5.Width = resizedimage.Width
        PictureBox5.Height = resizedimage.Height
    End Sub

    Private Sub PictureBox5_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseMove
        ' These static values keep the grab point between events. e.X is measured inside the box,
        ' which moves with the pointer, so the anchor stays where the box was grabbed. Grabbing at
        ' (10,10) and moving to (15,12) shifts the box 5 right and 2 down.
        Static pX As Single
        Static pY As Single
        If e.Button = Windows.Forms.MouseButtons.None Then
            pX = e.X
            pY = e.Y
        Else
            PictureBox5.Left += e.X - pX
            PictureBox5.Top += e.Y - pY
        End If
    End Sub

    Private Sub PictureBox5_Resize(sender As Object, e As EventArgs) Handles PictureBox5.Resize
        Try
            Dim wi5 As Integer
            Dim wi6 As Integer
            wi5 = PictureBox5.Width
            wi6 = PictureBox5.Height

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5146")
        End Try
    End Sub


    Private Sub ButtonX7_Click(sender As Object, e As EventArgs) Handles ButtonX7.Click

        Try

            ' The product is rounded back to whole pixels, so 250 becomes 200 and 101 becomes 81.
            Me.PictureBox5.Width *= 0.8
            Me.PictureBox5.Height *= 0.8

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5134")
        End Try


    End Sub


    Private Sub ButtonX6_Click(sender As Object, e As EventArgs) Handles ButtonX6.Click

        Try
            ' Zooming in and then out does not restore the size: 100 becomes 120, then 96.
            Me.PictureBox5.Width *= 1.2
            Me.PictureBox5.Height *= 1.2

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5135")
        End Try


    End Sub

    Private Sub PictureBox5_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox5.MouseDoubleClick
        ' A double-click zooms in by reusing the 1.2 scale handler.
        ButtonX6_Click(sender, e)

    End Sub

    Private Sub PictureBox5_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox5.MouseDown
        ' Only the right button zooms out. Other buttons just start a drag in the MouseMove
        ' handler.
        If e.Button = Windows.Forms.MouseButtons.Right Then ButtonX7_Click(sender, e)
    End Sub
End Class
