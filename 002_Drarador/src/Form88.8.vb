' Lets the user choose image files for picture slots, reset slots to a default image, and delete
' the current card. A chosen file's path goes into its picok variable and the box shows it through
' SetPicture. A reset loads "dp1.png" from the pp1 folder and sets the picok variable to "n".
' pth22 holds the last folder used, so each file dialog opens where the previous pick ended.
' Deleting pads the card number, removes matching rows through delet_record4, then reruns the
' ComboBox1 handler to refresh the form.
Imports DGVPrinterHelper
Imports System.Data.OleDb

Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As System.Windows.Forms.Button


    ''' <summary>
    ''' FilterIndex is 1-based, so 2 selects the dialog's second filter entry. A cancelled dialog
    ''' leaves picok7, pth22 and the box unchanged.
    ''' </summary>
    Private Sub Label133_Click(sender As Object, e As EventArgs) Handles Label133.Click
        ' An empty remembered folder falls back to the root of drive C.
        If pth22 = "" Then pth22 = "c:"
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            picok7 = OpenFileDialog1.FileName
            ' Saves the chosen file's folder so the next dialog, from either picker, starts there.
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SetPicture(PictureBox4, OpenFileDialog1.FileName)
        End If

    End Sub

    Private Sub Label135_Click(sender As Object, e As EventArgs) Handles Label135.Click
        If pth22 = "" Then pth22 = "c:"
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            picok8 = OpenFileDialog1.FileName
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SetPicture(PictureBox5, OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Each reset handler pairs one box with one picok variable. The "n" marks that slot as holding
    ''' the default image rather than a user-chosen file.
    ''' </summary>
    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click

        pht = pp1 & "dp1.png"
        SetPicture(PictureBox1, pht)
        picok = "n"

    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        pht = pp1 & "dp1.png"
        SetPicture(PictureBox10, pht)
        picok1 = "n"
    End Sub

    Private Sub Label113_Click(sender As Object, e As EventArgs) Handles Label113.Click
        pht = pp1 & "dp1.png"
        SetPicture(PictureBox9, pht)
        picok2 = "n"
    End Sub

    Private Sub Label115_Click(sender As Object, e As EventArgs) Handles Label115.Click
        pht = pp1 & "dp1.png"
        SetPicture(PictureBox8, pht)
        picok3 = "n"
    End Sub

    Private Sub Label117_Click(sender As Object, e As EventArgs) Handles Label117.Click
        pht = pp1 & "dp1.png"
        SetPicture(PictureBox7, pht)
        picok4 = "n"
    End Sub

    Private Sub Label130_Click(sender As Object, e As EventArgs) Handles Label130.Click
        pht = pp1 & "dp1.png"
        SetPicture(PictureBox2, pht)
        picok5 = "n"
    End Sub

    Private Sub Label132_Click(sender As Object, e As EventArgs) Handles Label132.Click
        pht = pp1 & "dp1.png"
        SetPicture(PictureBox3, pht)
        picok6 = "n"
    End Sub

    Private Sub Label134_Click(sender As Object, e As EventArgs) Handles Label134.Click
        pht = pp1 & "dp1.png"
        SetPicture(PictureBox4, pht)
        picok7 = "n"
    End Sub

    Private Sub Label136_Click(sender As Object, e As EventArgs) Handles Label136.Click
        pht = pp1 & "dp1.png"
        SetPicture(PictureBox5, pht)
        picok8 = "n"
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            Dim mm As String
            If (MessageBox.Show("هل تريد حذف المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK) Then

                ' Pads the label's number to five digits, for example 42 becomes "00042" and 7
                ' becomes "00007". Values of 10000 or more are kept unpadded.
                mm = Val(Label8.Text)
                If mm <= 9 Then
                    mm = "0000" & mm
                ElseIf mm <= 99 Then
                    mm = "000" & mm
                ElseIf mm <= 999 Then
                    mm = "00" & mm
                ElseIf mm <= 9999 Then
                    mm = "0" & mm
                End If

                delet_record4("qq1", "taa01", mm)
                ' The second table is matched on the unpadded label text, not the five-digit form.
                delet_record4("pq1", "txt", Label8.Text)

                MsgBox(("تم حذف البطاقة بنجاح"), MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")

                ' Reselecting through the ComboBox1 handler reloads the form's data after both
                ' deletions.
                ComboBox1_SelectedIndexChanged(sender, e)
            End If

        Catch ex As Exception
            ' Any failure in the confirmation or either deletion ends here and shows only the
            ' exception message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2308")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the picture file in the box and disposes the image it replaces. The large box
    ''' (PictureBox11) takes the new image when it was showing the replaced one.
    ''' </summary>
    Private Sub SetPicture(box As PictureBox, path As String)
        SwapImage(box, PictureBox11, Image.FromFile(path))
    End Sub


End Class
