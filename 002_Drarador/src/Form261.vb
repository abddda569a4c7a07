' Fills the form's text boxes from one libraa31 row when the form loads, choosing the row by the
' serial held in ff261_lode, which must be set before the form is shown. A successful load clears
' ff261_lode, so a later load with no new serial does nothing. Any error goes to a message box and
' leaves the serial in place.
Imports System.Data.SqlClient
Public Class Form261
    ''' <summary>
    ''' These fields keep the adapter, the result set and the chosen row after loading, and kk10
    ''' holds that row's index.
    ''' </summary>
    Dim data_adapter10 As SqlDataAdapter
    Dim data_set10 As New DataSet
    Dim data_row10 As DataRow
    Dim strSQL10 As String
    Dim kk10 As Integer
    Private Sub Form261_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' An empty serial means no record was asked for, so the boxes keep their design-time
            ' text.
            If ff261_lode = "" Then
                Exit Sub
            End If


            strSQL10 = "select * from libraa31 where serial = @serial "
            data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
            ' The serial is passed as a query parameter rather than joined into the SQL text.
            data_adapter10.SelectCommand.Parameters.AddWithValue("@serial", ff261_lode)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            ' kk10 is the last row's index: with 3 matches it is 2, so the last row is shown, and
            ' with none it is -1, so nothing is filled.
            kk10 = data_set10.Tables(0).Rows.Count() - 1
            If kk10 >= 0 Then
                data_row10 = data_set10.Tables(0).Rows(kk10)
                ' A null column is shown as an empty box.
                Me.TextBox1.Text = data_row10("taa22").ToString
                Me.TextBox2.Text = data_row10("taa05").ToString
                Me.TextBox3.Text = data_row10("taa07").ToString
                Me.TextBox4.Text = data_row10("taa02").ToString
                Me.TextBox5.Text = data_row10("taa16").ToString
                Me.TextBox6.Text = data_row10("taa07").ToString
                Me.TextBox7.Text = data_row10("taa09").ToString
                Me.TextBox8.Text = data_row10("taa14").ToString
                Me.TextBox9.Text = data_row10("taa27").ToString
                Me.TextBox10.Text = data_row10("taa23").ToString
                Me.TextBox11.Text = data_row10("taa03").ToString
                Me.TextBox12.Text = data_row10("taa04").ToString
                Me.TextBox13.Text = data_row10("taa05").ToString
                Me.TextBox14.Text = data_row10("taa11").ToString
                Me.TextBox15.Text = data_row10("taa25").ToString
                Me.TextBox16.Text = data_row10("taa10").ToString
                Me.TextBox17.Text = data_row10("taa13").ToString
                Me.TextBox18.Text = data_row10("taa17").ToString
                Me.TextBox19.Text = data_row10("taa30").ToString
                Me.TextBox20.Text = data_row10("taa31").ToString
                Me.TextBox21.Text = data_row10("taa21").ToString
                Me.TextBox22.Text = data_row10("taa18").ToString
                Me.TextBox23.Text = data_row10("taa19").ToString
            End If
            ' Only reached after the read succeeds, because an exception skips this line and the
            ' serial stays set for the next load.
            ff261_lode = ""
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A5698")
        End Try
    End Sub
End Class
