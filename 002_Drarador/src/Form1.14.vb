' Partial Form1 code that styles a results grid, switches the visible panel, writes rows to SQL
' Server and forwards label clicks. DisplayResults3 binds the first table of data_set78 to
' DataGrid3 and rebuilds the grid's single table style each time it is called. update_record1 and
' insert_record4 each open their own connection from CSUD, run one parameterized command and close
' the connection in Finally. Errors go to a message box and are not rethrown, so callers cannot
' tell success from failure. The label and key handlers only call existing button handlers, so
' those controls act as shortcuts.
Imports System.Management
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Graphics
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data
Imports Microsoft.CSharp
Imports System.CodeDom.Compiler
Imports System.Net.Mail
Imports System.Net.Mime
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar2

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub DisplayResults3()
        ' Clearing the styles first stops repeated calls from stacking a second style for the same
        ' table name.
        DataGrid3.TableStyles.Clear()
        ' data_set78 must already hold at least one table, or Tables(0) throws.
        DataGrid3.DataSource = data_set78.Tables(0)
        Dim TableStyle3 As New DataGridTableStyle
        ' The style applies only because MappingName equals the bound table's name. Since column
        ' styles are added, only tot1, tot2 and tot3 are shown, under Arabic header captions.
        TableStyle3.MappingName = data_set78.Tables(0).TableName
        TableStyle3.BackColor = Color.White
        TableStyle3.AlternatingBackColor = Color.LightSteelBlue
        TableStyle3.ForeColor = Color.Black
        TableStyle3.GridLineColor = Color.Silver
        TableStyle3.GridLineStyle = DataGridLineStyle.Solid
        TableStyle3.HeaderBackColor = Color.WhiteSmoke
        TableStyle3.HeaderForeColor = Color.Black
        TableStyle3.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        TableStyle3.AllowSorting = False
        TableStyle3.RowHeaderWidth = 15

        Dim textcol13 As New DataGridTextBoxColumn
        textcol13.MappingName = "tot1"
        textcol13.HeaderText = "اسم الحساب"
        textcol13.NullText = ""
        textcol13.Width = 160
        TableStyle3.GridColumnStyles.Add(textcol13)

        Dim textcol14 As New DataGridTextBoxColumn
        textcol14.MappingName = "tot2"
        textcol14.HeaderText = "الرصيد"
        textcol14.NullText = ""
        textcol14.Width = 80
        TableStyle3.GridColumnStyles.Add(textcol14)

        Dim textcol15 As New DataGridTextBoxColumn
        textcol15.MappingName = "tot3"
        textcol15.HeaderText = "الإعتماد"
        textcol15.NullText = ""
        textcol15.Width = 80
        TableStyle3.GridColumnStyles.Add(textcol15)


        DataGrid3.TableStyles.Add(TableStyle3)

    End Sub
    ''' <summary>
    ''' Hides GroupBox4 and brings GroupBox1 forward with gvisible reset to "0". ComboBox10 is
    ''' cleared after lo_op runs, so the user starts with an empty entry and the cursor in it.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click


        gvisible = "0"
        GroupBox4.Visible = False
        GroupBox1.Visible = True
        GroupBox1.BringToFront()
        lo_op()

        ComboBox10.Text = ""
        ComboBox10.Focus()


    End Sub


    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        ' Chr(13) is Enter. Pressing it runs Button23's handler, which receives the
        ' KeyPressEventArgs as its EventArgs.
        If e.KeyChar = Chr(13) Then
            Call Button23_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Sets dtime, ddate, dtext, dstat and dname on the row whose serial equals t6. A string
    ''' argument that is Nothing is sent as "". No row matching simply leaves count at 0, and
    ''' nothing reports it.
    ''' </summary>
    Public Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As Integer)
        oCmd = New SqlClient.SqlCommand

        ' Each call makes a new connection on the shared oCmd field. The Finally closes it even if
        ' Open fails.
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            Dim sql As String = "update " & table_name & " set  dtime = @t1, ddate = @t2, dtext = @t3, dstat = @t4, dname = @t5 where serial = @t6"
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sql, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t1", If(t1, ""))
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            cmd.Parameters.AddWithValue("@t3", If(t3, ""))
            cmd.Parameters.AddWithValue("@t4", If(t4, ""))
            cmd.Parameters.AddWithValue("@t5", If(t5, ""))
            ' t6 is sent as a string, so SQL Server converts it when comparing against serial.
            cmd.Parameters.AddWithValue("@t6", CStr(t6))
            Dim count As Integer = cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1271")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Having no column list, the insert needs a table with exactly five columns, in the order t1
    ''' to t5. Each column receives a string, with Nothing sent as "".
    ''' </summary>
    Public Sub insert_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim CmdStr As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            CmdStr.CommandText = "insert into " & table_name & " values ( @t1, @t2, @t3, @t4, @t5)"
            CmdStr.Parameters.AddWithValue("@t1", If(t1, ""))
            CmdStr.Parameters.AddWithValue("@t2", If(t2, ""))
            CmdStr.Parameters.AddWithValue("@t3", If(t3, ""))
            CmdStr.Parameters.AddWithValue("@t4", If(t4, ""))
            CmdStr.Parameters.AddWithValue("@t5", If(t5, ""))
            CmdStr.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1287")
        Finally
            oCmd.Connection.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Labels 87 to 93 each forward to a ButtonItem handler, passing on their own sender and args.
    ''' </summary>
    Private Sub Label87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label87.Click
        Call ButtonItem0402_Click(sender, e)
    End Sub

    Private Sub Label88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label88.Click
        Call ButtonItem0405_Click(sender, e)
    End Sub

    Private Sub Label89_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label89.Click
        Call ButtonItem0403_Click(sender, e)
    End Sub

    Private Sub Label90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label90.Click
        Call ButtonItem0406_Click(sender, e)
    End Sub

    Private Sub Label93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label93.Click
        Call ButtonItem0304_Click(sender, e)
    End Sub

    Private Sub Label92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label92.Click
        Call ButtonItem0303_Click(sender, e)
    End Sub

    Private Sub Label91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label91.Click
        Call ButtonItem0301_Click(sender, e)
    End Sub

End Class
