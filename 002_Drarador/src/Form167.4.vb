' Looks up a stored value in table bshow3, refreshes data whenever a grid cell is entered, and
' keeps the form open while Panel3 is visible. It re-centres Panel3 and GroupBox23 on every
' resize. At load it runs a one-row query on billt1; if that query throws, tahdith206 runs
' instead.
Imports System.Data.SqlClient
Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Null arguments are sent as empty strings. If no row matches or an error occurs, the result
    ''' is Nothing.
    ''' </summary>
    Public Function Location_i(ByVal t1 As String, ByVal t2 As String)
        Try
            strSQL38 = "select * from bshow3 where bshow1 = @t1 and bshow4 = @t2"
            data_adapter38 = New SqlDataAdapter(strSQL38, CSUD)
            data_adapter38.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_adapter38.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            data_set38 = New DataSet
            data_adapter38.Fill(data_set38)
            ' Takes the last row. For example, with 3 matches kk38 is 2, so row index 2 supplies
            ' bshow5.
            kk38 = data_set38.Tables(0).Rows.Count - 1
            If kk38 >= 0 Then
                data_row38 = data_set38.Tables(0).Rows(kk38)
                Location_i = data_row38("bshow5")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4325")
        End Try
    End Function
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            ' Any failure in Refdata is ignored silently.
            Refdata()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Form167_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' hoo acts as a one-shot flag, so uio is copied into TextBox2 only on the first activation
        ' after hoo is set to 1.
        If hoo = 1 Then
            TextBox2.Text = uio
            hoo = 0
        End If
    End Sub
    Private Sub Form167_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Panel3.Visible = True Then
            e.Cancel = True
        End If
    End Sub
    Private Sub Form167_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            ' For example, with a width of 800 and a panel width of 200, x = 400 - 100 = 300.
            Panel3.Location = New Point(Me.Width / 2 - Panel3.Width / 2, Me.Height / 2 - Panel3.Height / 2)
            GroupBox23.Location = New Point(Me.Width / 2 - GroupBox23.Width / 2, Me.Height / 2 - GroupBox23.Height / 2)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form167_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ttranim1 = "rr" Then
            DataGridView1.EditMode = DataGridViewEditMode.EditOnKeystroke
        End If
        Process5_Exited(sender, e)

        Try
            Try
                strSQL19 = "select top 1 * from billt1 order by bill113 "
                data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)

                kk19 = data_set19.Tables(0).Rows.Count - 1

            Catch ex As Exception
                ' The outer handler shows a message only when tahdith206 itself throws.
                tahdith206()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A5705")
        End Try

    End Sub

End Class
