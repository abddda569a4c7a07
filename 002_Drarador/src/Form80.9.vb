' When Process2 exits, this code refreshes the grid and asks for an Excel workbook. It reads the
' workbook through the ACE OLEDB provider and copies each item's cost onto the grid rows whose
' Column7 code matches. The chosen path is kept in pthfile, and its folder in naem62_3 so the next
' dialog opens there.
#Region "Imports"
Imports System.Data.OleDb
#End Region
Partial Public Class Form80
    Inherits System.Windows.Forms.Form

    Public pthfile As String
    ''' <summary>
    ''' Folder of the last chosen workbook; while it is empty the dialog starts at c:.
    ''' </summary>
    Dim naem62_3 As String

    Private Sub Process2_Exited(sender As Object, e As EventArgs) Handles Process2.Exited
        Try
            Me.Cursor = Cursors.WaitCursor
            Call Lap_datagridveiw1()

            ' A cr11 of -1 means the grid has no rows; because this exit is inside the Try,
            ' Finally still restores the cursor.
            If cr11 = -1 Then Exit Sub
            Try
                If naem62_3 = Nothing Or naem62_3 = "" Then
                    OpenFileDialog1.InitialDirectory = "c:"
                Else
                    OpenFileDialog1.InitialDirectory = naem62_3
                End If
                OpenFileDialog1.FileName = ""
                OpenFileDialog1.Filter =
                    "Excel files (*.xls)|*.xls"
                OpenFileDialog1.FilterIndex = 2

                If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    pthfile = OpenFileDialog1.FileName()
                    Dim a4 As String
                    a4 = OpenFileDialog1.SafeFileName.Length
                    ' Strips the file name and its separator: for "D:\data\cost.xls", 16 minus 8
                    ' minus 1 keeps "D:\data".
                    naem62_3 = pthfile.Substring(0, pthfile.Length - a4 - 1)
                Else
                    Exit Sub
                End If
            Catch ex As Exception
                Exit Sub
            End Try
            If pthfile Is Nothing OrElse pthfile.Trim = "" Then Exit Sub

            Dim ConStr As String
            Dim csb As New OleDbConnectionStringBuilder
            csb.Provider = "Microsoft.ACE.OLEDB.12.0"
            csb.DataSource = pthfile
            ' With Excel 12.0 the ACE provider reads the first sheet row as column names, which
            ' the lookups below rely on.
            csb("Extended Properties") = "Excel 12.0;"
            ConStr = csb.ConnectionString

            Dim DS As New DataSet
            Dim SQL_Statement As String = "Select * from [$A:AZ]"
            Dim sqlConn As New OleDbConnection(ConStr)
            Dim SqlCmd = New OleDbCommand(SQL_Statement, sqlConn)
            Dim Adapter As Common.DbDataAdapter = New OleDbDataAdapter(SqlCmd)
            Adapter.Fill(DS)

            Dim cp As Integer = DS.Tables(0).Rows.Count - 1
            Me.Focus()
            Dim abcrfx As Integer
            Dim matchedRows(cr11) As Boolean

            abcrfx = -1
            For count1 As Integer = 0 To cp
                Dim Dr As DataRow = DS.Tables(0).Rows(count1)

                Dim codetrr As String = Dr("رمز المادة").ToString.Trim
                ' A blank or non-numeric cost cell fails this conversion and jumps to the outer
                ' handler, leaving rows already updated as they are.
                Dim costrr As Decimal = Dr("التكلفة").ToString.Trim


                For count2 As Integer = 0 To cr11
                    If CStr(DataGridView1.Rows(count2).Cells("Column7").Value) = codetrr Then
                        ' A later spreadsheet row with the same code overwrites this cost.
                        DataGridView1.Rows(count2).Cells("Column2").Value = 0
                        DataGridView1.Rows(count2).Cells("Column4").Value = costrr
                        If Not matchedRows(count2) Then
                            matchedRows(count2) = True
                            abcrfx += 1
                        End If
                    End If
                Next

                ' abcrfx starts at -1, so it reaches cr11 after cr11 + 1 matches. Each grid row
                ' counts once, even when its code repeats in the spreadsheet.
                If abcrfx = cr11 Then
                    Exit For
                End If
            Next

            Exit Sub
        Catch ex As Exception
            ' Any failure, such as an unopenable workbook or a missing column, lands here; Finally
            ' then resets the cursor.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio" + " " + "-" + " " + "A4905")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
