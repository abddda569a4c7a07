Imports System.Data.SqlClient
Public Class Form261
    Dim data_adapter10 As SqlDataAdapter
    Dim data_set10 As New DataSet
    Dim data_row10 As DataRow
    Dim strSQL10 As String
    Dim kk10 As Integer
    Private Sub Form261_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The serial comes from ff261_lode, which must be set before the form opens; with
            ' none, the card stays blank.
            If ff261_lode = "" Then
                Exit Sub
            End If


            strSQL10 = "select * from libraa31 where serial = @serial "
            data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
            data_adapter10.SelectCommand.Parameters.AddWithValue("@serial", ff261_lode)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            ' If several rows share the serial, the last is shown; with none, kk10 is -1 and the
            ' boxes stay empty.
            kk10 = data_set10.Tables(0).Rows.Count() - 1
            If kk10 >= 0 Then
                data_row10 = data_set10.Tables(0).Rows(kk10)
                ' A null column cannot be converted to text, so it throws and the later boxes stay
                ' unfilled.
                Me.TextBox1.Text = data_row10("taa22")
                Me.TextBox2.Text = data_row10("taa05")
                Me.TextBox3.Text = data_row10("taa07")
                Me.TextBox4.Text = data_row10("taa02")
                Me.TextBox5.Text = data_row10("taa16")
                Me.TextBox6.Text = data_row10("taa07")
                Me.TextBox7.Text = data_row10("taa09")
                Me.TextBox8.Text = data_row10("taa14")
                Me.TextBox9.Text = data_row10("taa27")
                Me.TextBox10.Text = data_row10("taa23")
                Me.TextBox11.Text = data_row10("taa03")
                Me.TextBox12.Text = data_row10("taa04")
                Me.TextBox13.Text = data_row10("taa05")
                Me.TextBox14.Text = data_row10("taa11")
                Me.TextBox15.Text = data_row10("taa25")
                Me.TextBox16.Text = data_row10("taa10")
                Me.TextBox17.Text = data_row10("taa13")
                Me.TextBox18.Text = data_row10("taa17")
                Me.TextBox19.Text = data_row10("taa30")
                Me.TextBox20.Text = data_row10("taa31")
                Me.TextBox21.Text = data_row10("taa21")
                Me.TextBox22.Text = data_row10("taa18")
                Me.TextBox23.Text = data_row10("taa19")
            End If
            ' Cleared only after a successful load; after an error the serial stays set.
            ff261_lode = ""
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A5698")
        End Try
    End Sub
End Class
