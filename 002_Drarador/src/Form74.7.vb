' Two lookup functions read values from SQL Server through CSUD and return a single number. They
' show any failure in a message box and return zero instead of throwing. wer_hous_l filters bshow3
' by two parameters and returns the numeric bshow6 value of the last matching row. waer finds a
' store name's position in stores1, sorted by snumber, and returns whichever of its 35 supplied
' amounts sits at that position. Both use the same class-level query fields (strSQL39,
' data_adapter39, data_set39, kk39, data_row39), so each call overwrites what the previous call
' left there.
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports System.Data.OleDb

Partial Public Class Form74
    Inherits System.Windows.Forms.Form

#Region "Functions"
    ''' <summary>
    ''' Returns the bshow6 value of the bshow3 row whose bshow1 equals t1 and whose bshow4 equals
    ''' t6, or 0 when no row matches or the query fails; the result is also left in wer_levl.
    ''' </summary>
    Public Function wer_hous_l(
    ByVal t1 As String,
    ByVal t6 As String
    ) As Object
        Try
            ' Both values go in as parameters rather than being joined into the SQL text, so
            ' quotes inside t1 or t6 are compared as plain characters.
            strSQL39 = "select * from bshow3 where " _
            & "bshow1 = @t1 and " _
            & "bshow4 = @t6 " _
            & "order by bshow1 "
            data_adapter39 = New SqlClient.SqlDataAdapter(strSQL39, CSUD)
            ' A Nothing argument is sent as an empty string, so it matches only columns that hold
            ' an empty string, never NULL columns.
            data_adapter39.SelectCommand.Parameters.AddWithValue("@t1", If(t1, String.Empty))
            data_adapter39.SelectCommand.Parameters.AddWithValue("@t6", If(t6, String.Empty))
            data_set39 = New DataSet
            data_adapter39.Fill(data_set39)
            ' kk39 is the index of the last returned row, or -1 when there are none; with several
            ' matches only that last row is read.
            kk39 = data_set39.Tables(0).Rows.Count - 1
            If kk39 >= 0 Then
                data_row39 = data_set39.Tables(0).Rows(kk39)
                ' Val reads the leading number of the field, so "12.5" gives 12.5 and text that
                ' starts with no digit gives 0.
                wer_levl = Val(data_row39("bshow6"))
            Else
                ' No match yields 0 without any message, so a caller cannot tell a missing row
                ' from a stored zero.
                wer_levl = "0"
            End If
            Return wer_levl
        Catch ex As Exception
            ' The error is shown to the user and swallowed, and the caller still gets 0.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5485")
            wer_levl = 0
            Return wer_levl
        End Try
    End Function
    ''' <summary>
    ''' Picks one of the 35 amounts by the position of store t1 in stores1: the n-th store in
    ''' snumber order, counting from 1, selects wer_hn. For example, if t1 is the name on the third
    ''' row, i39 is 2 and wer_h3 is returned.
    ''' </summary>
    Public Function waer(
    ByVal t1 As String,
    ByVal wer_h1 As Decimal,
    ByVal wer_h2 As Decimal,
    ByVal wer_h3 As Decimal,
    ByVal wer_h4 As Decimal,
    ByVal wer_h5 As Decimal,
    ByVal wer_h6 As Decimal,
    ByVal wer_h7 As Decimal,
    ByVal wer_h8 As Decimal,
    ByVal wer_h9 As Decimal,
    ByVal wer_h10 As Decimal,
    ByVal wer_h11 As Decimal,
    ByVal wer_h12 As Decimal,
    ByVal wer_h13 As Decimal,
    ByVal wer_h14 As Decimal,
    ByVal wer_h15 As Decimal,
    ByVal wer_h16 As Decimal,
    ByVal wer_h17 As Decimal,
    ByVal wer_h18 As Decimal,
    ByVal wer_h19 As Decimal,
    ByVal wer_h20 As Decimal,
    ByVal wer_h21 As Decimal,
    ByVal wer_h22 As Decimal,
    ByVal wer_h23 As Decimal,
    ByVal wer_h24 As Decimal,
    ByVal wer_h25 As Decimal,
    ByVal wer_h26 As Decimal,
    ByVal wer_h27 As Decimal,
    ByVal wer_h28 As Decimal,
    ByVal wer_h29 As Decimal,
    ByVal wer_h30 As Decimal,
    ByVal wer_h31 As Decimal,
    ByVal wer_h32 As Decimal,
    ByVal wer_h33 As Decimal,
    ByVal wer_h34 As Decimal,
    ByVal wer_h35 As Decimal
    ) As Object
        Try
            ' Sorting by snumber fixes which row index each store gets, so callers must pass the
            ' amounts in that same snumber order for each store to get its own amount.
            strSQL39 = "select * from stores1 order by snumber asc"
            data_adapter39 = New SqlClient.SqlDataAdapter(strSQL39, CSUD)
            data_set39 = New DataSet
            data_adapter39.Fill(data_set39)
            kk39 = data_set39.Tables(0).Rows.Count - 1
            If kk39 >= 0 Then
                wer_hous = "0"
                ' i39 starts at 0, so row index i39 maps to argument wer_h(i39 + 1). The string
                ' literals "0" and "1" here and below are converted to numbers before the
                ' comparison.
                For i39 As Integer = "0" To kk39
                    data_row39 = data_set39.Tables(0).Rows(i39)
                    ' Names are compared as whole strings with =, so a store name that differs
                    ' only by extra spaces does not match.
                    If CStr(data_row39("sname")) = t1 Then
                        If i39 = "0" Then
                            wer_hous = wer_h1
                            Exit For
                        ElseIf i39 = "1" Then
                            wer_hous = wer_h2
                            Exit For
                        ElseIf i39 = 2 Then
                            wer_hous = wer_h3
                            Exit For
                        ElseIf i39 = 3 Then
                            wer_hous = wer_h4
                            Exit For
                        ElseIf i39 = 4 Then
                            wer_hous = wer_h5
                            Exit For
                        ElseIf i39 = 5 Then
                            wer_hous = wer_h6
                            Exit For
                        ElseIf i39 = 6 Then
                            wer_hous = wer_h7
                            Exit For
                        ElseIf i39 = 7 Then
                            wer_hous = wer_h8
                            Exit For
                        ElseIf i39 = 8 Then
                            wer_hous = wer_h9
                            Exit For
                        ElseIf i39 = 9 Then
                            wer_hous = wer_h10
                            Exit For
                        ElseIf i39 = 10 Then
                            wer_hous = wer_h11
                            Exit For
                        ElseIf i39 = 11 Then
                            wer_hous = wer_h12
                            Exit For
                        ElseIf i39 = 12 Then
                            wer_hous = wer_h13
                            Exit For
                        ElseIf i39 = 13 Then
                            wer_hous = wer_h14
                            Exit For
                        ElseIf i39 = 14 Then
                            wer_hous = wer_h15
                            Exit For
                        ElseIf i39 = 15 Then
                            wer_hous = wer_h16
                            Exit For
                        ElseIf i39 = 16 Then
                            wer_hous = wer_h17
                            Exit For
                        ElseIf i39 = 17 Then
                            wer_hous = wer_h18
                            Exit For
                        ElseIf i39 = 18 Then
                            wer_hous = wer_h19
                            Exit For
                        ElseIf i39 = 19 Then
                            wer_hous = wer_h20
                            Exit For
                        ElseIf i39 = 20 Then
                            wer_hous = wer_h21
                            Exit For
                        ElseIf i39 = 21 Then
                            wer_hous = wer_h22
                            Exit For
                        ElseIf i39 = 22 Then
                            wer_hous = wer_h23
                            Exit For
                        ElseIf i39 = 23 Then
                            wer_hous = wer_h24
                            Exit For
                        ElseIf i39 = 24 Then
                            wer_hous = wer_h25
                            Exit For
                        ElseIf i39 = 25 Then
                            wer_hous = wer_h26
                            Exit For
                        ElseIf i39 = 26 Then
                            wer_hous = wer_h27
                            Exit For
                        ElseIf i39 = 27 Then
                            wer_hous = wer_h28
                            Exit For
                        ElseIf i39 = 28 Then
                            wer_hous = wer_h29
                            Exit For
                        ElseIf i39 = 29 Then
                            wer_hous = wer_h30
                            Exit For
                        ElseIf i39 = 30 Then
                            wer_hous = wer_h31
                            Exit For
                        ElseIf i39 = 31 Then
                            wer_hous = wer_h32
                            Exit For
                        ElseIf i39 = 32 Then
                            wer_hous = wer_h33
                            Exit For
                        ElseIf i39 = 33 Then
                            wer_hous = wer_h34
                            Exit For
                        ElseIf i39 = 34 Then
                            wer_hous = wer_h35
                            Exit For
                        End If
                        ' Only the first row named t1 is used. A match beyond the 35th row, or no
                        ' match at all, leaves wer_hous at 0.
                        Exit For
                    End If
                Next
            Else
                ' An empty stores1 table gives 0 without any message.
                wer_hous = "0"
            End If
            ' The chosen value is formatted with the countn format string and the text is parsed
            ' back with CDbl, so the returned number carries whatever rounding that format
            ' applies. If the text cannot be parsed, the Catch below returns "0".
            wer_hous = CDbl(wer_hous.ToString(countn))
            Return wer_hous
        Catch ex As Exception
            ' Failures are reported to the user, and the function then returns the string "0"
            ' rather than a number.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5486")
            wer_hous = "0"
            Return wer_hous
        End Try
    End Function
#End Region
End Class
