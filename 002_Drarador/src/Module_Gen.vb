' Holds two standalone helpers: one switches the active Windows input language by culture prefix,
' and one queries a named table twice over the connection string CSED and returns the difference
' of two column totals.
Imports System.Data.SqlClient

Module Module_Gen
    Public OutOfvalue As String = ""

    Public Sub SetNewCurrentLanguage(FF As String)
        Dim l_xcultureinfo As System.Globalization.CultureInfo
        For idx As Integer = 0 To System.Windows.Forms.InputLanguage.InstalledInputLanguages.Count - 1
            l_xcultureinfo = System.Windows.Forms.InputLanguage.InstalledInputLanguages(idx).Culture
            ' Compares the first two characters of the culture name, so a code such as "fr"
            ' matches "fr-FR" or "fr-CA"; the first installed match wins and the loop exits, and
            ' with no match the input language stays unchanged.
            If l_xcultureinfo.ToString.Substring(0, 2) = FF Then
                System.Windows.Forms.InputLanguage.CurrentInputLanguage = System.Windows.Forms.InputLanguage.FromCulture(New System.Globalization.CultureInfo(l_xcultureinfo.ToString))
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns taa03 total minus taa04 total; if an error escapes the inner handlers, the message
    ''' is shown and the result is Nothing.
    ''' </summary>
    Public Function tot_sms(Table_name As String)
        Try
            Dim Tot, TotDr, Amount As Decimal

            Amount = 0
            Using connection As New SqlConnection(CSED)
                Dim command As New SqlCommand()
                Try
                    command.Connection = connection
                    command.CommandText = 1
                    command.CommandText = "Select SUM(taa03)" + "FROM " + Table_name
                    connection.Open()
                    Dim result As Object = command.ExecuteScalar
                    ' SUM over no rows or only NULLs gives DBNull, which leaves Amount at 0.
                    If Not IsDBNull(result) Then Amount = result
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4449")
                Finally
                    connection.Close()
                End Try
            End Using

            Tot = FormatCurrency(Amount, 2)

            ' Reset so a NULL or failed second query yields 0 rather than reusing the first total.
            Amount = 0
            Using connection As New SqlConnection(CSED)
                Dim command As New SqlCommand()
                Try
                    command.Connection = connection
                    command.CommandText = 1
                    command.CommandText = "Select SUM(taa04)" + "FROM " + Table_name
                    connection.Open()
                    Dim result As Object = command.ExecuteScalar
                    If Not IsDBNull(result) Then Amount = result
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4449")
                Finally
                    connection.Close()
                End Try
            End Using

            TotDr = FormatCurrency(Amount, 2)

            ' Example: taa03 sums to 150.00 and taa04 to 40.00, giving 110.00.
            tot_sms = Tot - TotDr

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4589")
        End Try

    End Function
End Module
