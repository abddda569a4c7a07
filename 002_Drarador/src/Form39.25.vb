' Holds the helpers for a dialog whose two labels act as links. A mouse-over or keyboard-focus
' change highlights one label after resetting both, and clicking Label4 closes the form. tafket3
' splits a quantity held in small units into larger units and formats the result as text. The two
' delete helpers each open a fresh connection on the shared oCmd from CSUD and close it
' afterwards. lap_datagrid_h scans DataGrid1 to set cr_h.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that Label4_Click can attach to its Click event through a Handles
    ''' clause.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label

    ''' <summary>
    ''' All inputs are strings that the code compares and does arithmetic on through implicit
    ''' conversion. A non-numeric value throws, shows a message box and returns Nothing. ut2 and ut3
    ''' are the sizes of the middle and large units in small units; un1, un2 and un3 are the unit
    ''' names.
    ''' </summary>
    Public Function tafket3(ByVal t1 As String, ByVal un1 As String, ByVal un2 As String, ByVal un3 As String, ByVal ut2 As String, ByVal ut3 As String)
        Dim uk As String
        Dim tt As Decimal
        Try

            ' Works on the absolute value; the sign is used again only when the text is formatted.
            If t1 < 0 Then
                tt = t1 * (-1)
            ElseIf t1 = 0 Then
                uk = "0 " & un3
                Return uk
            ElseIf t1 > 0 Then
                tt = t1
            End If

            Dim tv As Integer
            Dim tf1 As Decimal = 0
            Dim tf2 As Decimal = 0
            Dim tf3 As Decimal = 0
            tv = 0

            ' The greedy loop takes one large or middle unit per pass until the remainder tf1 is
            ' smaller than both unit sizes. For example, 27 with ut2=12 and ut3=144 becomes tf2=2
            ' and tf1=3. The upper bound only limits how many passes can run.
            For tv = 0 To 1000000000
                If tv = 0 Then

                    ' On the first pass, a zero unit size means that unit is skipped. When both
                    ' sizes are zero, the whole amount stays in small units.
                    If ut3 = 0 And ut2 = 0 Then
                        tf3 = 0
                        tf2 = 0
                        tf1 = tt
                        Exit For

                    ElseIf ut3 = 0 Or ut2 = 0 Then
                        tf1 = tt
                    ElseIf tt < ut3 And tt >= ut2 Then
                        tf1 = tt - ut2
                        tf2 = tf2 + 1
                    ElseIf tt >= ut3 Then
                        tf1 = tt - ut3
                        tf3 = tf3 + 1
                    ElseIf tt < ut2 Then
                        tf2 = 0
                        tf3 = 0
                        tf1 = tt
                        Exit For
                    End If

                Else
                    ' On later passes with no large unit, only middle units are taken off.
                    If ut3 = 0 And ut2 > 0 Then

                        If (tf1 >= ut2) Then
                            tf1 = tf1 - ut2
                            tf2 = tf2 + 1
                        ElseIf (tf1 < ut2) Then
                            tf1 = tf1
                            Exit For
                        End If

                    ElseIf ut3 > 0 Then

                        If (tf1 >= ut3) Then
                            tf1 = tf1 - ut3
                            tf3 = tf3 + 1
                        ElseIf (tf1 < ut3 And tf1 >= ut2 And ut2 > 0) Then
                            tf1 = tf1 - ut2
                            tf2 = tf2 + 1
                        Else
                            tf1 = tf1
                            Exit For
                        End If

                    End If

                End If
            Next

            ' Negative text has no hyphens, for example "-2box 3pc", while positive text has a
            ' hyphen in each part, for example "2-box 3-pc". Zero counts are left out in both
            ' cases.
            If t1 < 0 Then
                If tf3 = 0 And tf2 = 0 Then
                    uk = "-" & tf1 & un1
                ElseIf tf3 = 0 And tf2 > 0 Then
                    uk = "-" & tf2 & un2 & " " & tf1 & un1

                Else
                    uk = "-" & tf3 & un3 & " " & tf2 & un2 & " " & tf1 & un1
                End If
            ElseIf t1 >= 0 Then

                If tf3 = 0 And tf2 = 0 And tf1 > 0 Then
                    uk = tf1 & "-" & un1
                ElseIf tf3 = 0 And tf2 > 0 And tf1 = 0 Then
                    uk = tf2 & "-" & un2
                ElseIf tf3 > 0 And tf2 = 0 And tf1 = 0 Then
                    uk = tf3 & "-" & un3
                ElseIf tf3 = 0 And tf2 > 0 And tf1 > 0 Then
                    uk = tf2 & "-" & un2 & " " & tf1 & "-" & un1
                ElseIf tf3 > 0 And tf2 > 0 And tf1 = 0 Then
                    uk = tf3 & "-" & un3 & " " & tf2 & "-" & un2
                ElseIf tf3 > 0 And tf2 = 0 And tf1 > 0 Then
                    uk = tf3 & "-" & un3 & " " & tf1 & "-" & un1
                ElseIf tf3 > 0 And tf2 > 0 And tf1 > 0 Then
                    uk = tf3 & "-" & un3 & " " & tf2 & "-" & un2 & " " & tf1 & "-" & un1

                ElseIf tf3 = 0 And tf2 = 0 And tf1 = 0 Then
                    uk = tf1 & "-" & un1
                Else
                    uk = tf3 & "-" & un3 & " " & tf2 & "-" & un2 & " " & tf1 & "-" & un1
                End If
            End If
            Return uk
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2216")

        End Try
    End Function



    ''' <summary>
    ''' Resets both label fonts before closing the form.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        Label5_MouseMove(sender, Nothing)
        Me.Close()
    End Sub

    Private Sub Label3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label5_MouseMove(sender, e)
        Label3.Font = New Font("Arial", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub


    Private Sub Label4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label5_MouseMove(sender, e)
        Label4.Font = New Font("Arial", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Puts both link labels back to 13pt regular. Each highlight handler calls this first, so at
    ''' most one label is emphasised at a time.
    ''' </summary>
    Private Sub Label5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label3.Font = New Font("Arial", 13, FontStyle.Regular)
        Label4.Font = New Font("Arial", 13, FontStyle.Regular)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label3_Click(sender, e)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label4_Click(sender, e)
    End Sub
    ''' <summary>
    ''' The Enter and Leave handlers reproduce the hover highlight for keyboard focus on the
    ''' buttons.
    ''' </summary>
    Private Sub Button1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label5_MouseMove(sender, Nothing)
        Label3_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label5_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label5_MouseMove(sender, Nothing)
        Label4_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label5_MouseMove(sender, Nothing)
    End Sub
    ''' <summary>
    ''' The table and column names are joined into the SQL text, and only the value is passed as a
    ''' parameter. A Nothing value is sent as an empty string. Failures while opening the connection
    ''' happen outside the Try and reach the caller.
    ''' </summary>
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim StrQuery As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim SqlCom As New SqlCommand(StrQuery, oCmd.Connection)
        SqlCom.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            SqlCom.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2109")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row of the named table because there is no WHERE clause.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim StrQuery As String = "delete from " & table_name
        Dim SqlCom As New SqlCommand(StrQuery, oCmd.Connection)
        Try
            SqlCom.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' cr_h ends at one less than the number of leading non-empty cells. For example, with three
    ''' filled entries followed by an empty one, it is 2. An index that runs past the grid throws,
    ''' the exception is ignored, and cr_h keeps the last value it reached.
    ''' </summary>
    Public Sub lap_datagrid_h()
        Try
            cr_h = -1
            Dim h As Integer
            For h = 0 To 10000000
                If DataGrid1.Item(h, 0).ToString = "" Then
                    Exit For
                End If
                cr_h = cr_h + 1
            Next

        Catch ex As Exception

        End Try

    End Sub
End Class
