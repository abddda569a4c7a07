' Looks up a bshow5 value by two keys, refreshes data when a grid cell is entered, and sets up
' panels and grid editing at load. It relies on shared state held outside these methods: the CSUD
' connection, the hoo/uio pair that passes a value to TextBox2 on activation, and the tarkhname
' and ttranim1 flags read at load. Panel3 acts as an overlay that stays centered and blocks
' closing while shown.
Imports System.IO.Ports
Imports System.Management
Imports System.Data.OleDb

Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    Public Function Location_i(ByVal t1 As String, ByVal t2 As String)
        Try
            ' Parameters keep both keys out of the SQL text, and a Nothing argument is sent as an
            ' empty string.
            strSQL38 = "select * from bshow3 where bshow1 = @t1 and bshow4 = @t2"
            data_adapter38 = New SqlClient.SqlDataAdapter(strSQL38, CSUD)
            data_adapter38.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_adapter38.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            data_set38 = New DataSet
            data_adapter38.Fill(data_set38)
            ' Takes the last matching row. With no match, or after an error, the function returns
            ' Nothing.
            kk38 = data_set38.Tables(0).Rows.Count - 1
            If kk38 >= 0 Then
                data_row38 = data_set38.Tables(0).Rows(kk38)
                Location_i = data_row38.Item("bshow5")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4637")
        End Try
    End Function

    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            Refdata()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Form176_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The value is copied only once per setting of the flag.
        If hoo = "1" Then
            TextBox2.Text = uio
            hoo = "0"
        End If
    End Sub
    Private Sub Form176_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Panel3.Visible = True Then
            e.Cancel = True
        End If
    End Sub


    Private Sub Form103_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            Panel3.Location = New Point(Me.Width / 2 - Panel3.Width / 2, Me.Height / 2 - Panel3.Height / 2)
        Catch ex As Exception

        End Try
    End Sub


    Private Sub Form176_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If tarkhname = "سامي يوسف نادر" Or tarkhname = "Master" Then
            Panel2.Visible = True
        Else
            Panel2.Visible = False
        End If
        If ttranim1 = "rr" Then
            DataGridView1.EditMode = DataGridViewEditMode.EditOnKeystroke
        End If

        ' Called directly to run its setup at load.
        Process5_Exited(sender, e)

    End Sub

End Class
