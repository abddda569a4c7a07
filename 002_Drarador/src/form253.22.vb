' Computes an account's balance as of a date and shows it in Label29. Prev resolves the account
' code to a table name, optionally through treetable, and has the server check and quote it with
' QuotedTableName. It then loads that table's rows dated on or before strtdate and totals debit
' minus credit, converting amounts by TextBox1 and a per-row factor. The fields below are reused
' by every query in Prev, so each query overwrites the previous adapter, row and row count. Any
' failure, including an unknown table name, ends in one message box.
Imports System.Data.SqlClient
Imports System.Deployment
Imports System.Management
Imports System.Data
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing.PrintDocument
Imports System.Security.Permissions
Imports System.Xml.XPath

Partial Public Class form253
    Inherits System.Windows.Forms.Form

    Private data_adapter35 As SqlDataAdapter
    Private data_row35 As DataRow
    Private kk35 As Integer
    Private query35 As String

    ''' <summary>
    ''' Exits without changes while Lode_inv is "L". An empty aco shows 0. An empty t3 falls back to
    ''' bas42. A t4 of "1000000" means no orderz limit.
    ''' </summary>
    Public Sub Prev(aco As String, strtdate As String, t3 As String, t4 As String)
        Dim kk1, t, tt2, lnxh1, k As Integer
        Dim pp, aca1, att1, aco1, yp As String
        Dim tqz, trt, tqz1, tz2 As Decimal
        Dim d1 As Integer
        Try
            If Me.Lode_inv = "L" Then
                Exit Sub
            End If
            If aco = "" Then
                Me.Label29.Text = "0"
                Me.TextBox7.Focus()
                Exit Sub
            End If
            If t3 = "" Then
                t3 = bas42
            End If
            ' With close_lan 2, the acom of the last matching treetable row replaces aco. If
            ' nothing matches, aco is kept.
            If close_lan = "1" Or close_lan = "3" Then
                aco1 = aco
            ElseIf close_lan = "2" Then
                query35 = "select * from treetable where trea13 = @aco "
                data_adapter35 = New SqlDataAdapter(query35, CSUD)
                data_adapter35.SelectCommand.Parameters.AddWithValue("@aco", aco)
                data_set35 = New DataSet
                data_adapter35.Fill(data_set35)
                kk35 = (data_set35.Tables(0).Rows.Count) - 1
                If kk35 >= 0 Then
                    data_row35 = data_set35.Tables(0).Rows(kk35)
                    aco1 = data_row35("acom")
                Else
                    aco1 = aco
                End If
            End If
            aco1 = Modify_table(aco1)
            aco1 = Modify_table(aco1)
            aco1 = Modify_table(aco1)
            Dim data_set4 As New DataSet
            Dim data_adapter4 As SqlDataAdapter
            ' The table name cannot be passed as a parameter, so it is concatenated only after the
            ' server returns it as a quoted, schema-qualified existing object.
            aco1 = QuotedTableName(aco1)
            If t4 = "1000000" Then
                query35 = "select * from " & aco1 & " where dedate <= @strtdate order by dedate,orderz "
            Else
                query35 = "select * from " & aco1 & " where dedate <= @strtdate and orderz < @t4 order by dedate,orderz "
            End If
            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            data_adapter35.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            If t4 <> "1000000" Then
                data_adapter35.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
            End If
            data_set35 = New DataSet
            data_adapter35.Fill(data_set35)
            kk35 = (data_set35.Tables(0).Rows.Count) - 1
            Dim deb, cre As Decimal
            tz2 = 0
            tqz = 0
            Dim tz1 As Decimal = 0
            Dim tz As Decimal = 0
            trt = 0
            ' No rows up to the date gives a balance of 0, and the method returns.
            If kk35 < 0 Then
                Me.Label29.Text = "0"
                Me.TextBox7.Focus()
                Exit Sub
            End If
            For kk1 = 0 To kk35
                data_row35 = data_set35.Tables(0).Rows.Item(kk1)
                aca1 = data_row35("acunt4")
                If aca1 = "" Then
                    aca1 = bas42
                End If
                ' An empty or "0" acunt5 counts as a factor of 1.
                If data_row35("acunt5") = "" Or data_row35("acunt5") = "0" Then
                    tqz1 = 1
                ElseIf data_row35("acunt5") <> "" Then
                    tqz1 = data_row35("acunt5")
                End If
                ' Rows whose acunt4 is bas42, or empty and so defaulted to bas42, take their
                ' amounts from debt and credit. Other rows take them from acunt2 and acunt3, where
                ' empty counts as 0.
                If aca1 = t3 And aca1 = bas42 Then
                    tz1 = data_row35("debt").ToString
                    tz = data_row35("credit").ToString
                ElseIf aca1 = t3 And aca1 <> bas42 Then
                    If data_row35("acunt2") = "" Then
                        tz1 = 0
                    ElseIf data_row35("acunt2") <> "" Then
                        tz1 = data_row35("acunt2").ToString
                    End If
                    If data_row35("acunt3") = "" Then
                        tz = 0
                    ElseIf data_row35("acunt3") <> "" Then
                        tz = data_row35("acunt3").ToString
                    End If
                ElseIf aca1 <> t3 And aca1 <> bas42 Then
                    If data_row35("acunt2") = "" Then
                        tz1 = 0
                    ElseIf data_row35("acunt2") <> "" Then
                        tz1 = data_row35("acunt2").ToString
                    End If
                    If data_row35("acunt3") = "" Then
                        tz = 0
                    ElseIf data_row35("acunt3") <> "" Then
                        tz = data_row35("acunt3").ToString
                    End If
                ElseIf aca1 <> t3 And aca1 = bas42 Then
                    tz1 = data_row35("debt").ToString
                    tz = data_row35("credit").ToString
                End If
                ' Only rows whose acunt4 differs from t3 are converted, and only their positive
                ' amounts. For example, acunt2 50, acunt5 2 and TextBox1 4 give a debit of 50*2/4
                ' = 25. A bas42 row skips the factor and is only divided.
                If aca1 <> t3 And aca1 = bas42 Then
                    If tz1 > 0 Then
                        tz1 = tz1 / Val(Me.TextBox1.Text)
                    End If
                    If tz > 0 Then
                        tz = tz / Val(Me.TextBox1.Text)
                    End If
                ElseIf aca1 <> t3 And aca1 <> bas42 Then
                    If tz1 > 0 Then
                        tz1 = (tz1 * tqz1) / Val(Me.TextBox1.Text)
                    End If
                    If tz > 0 Then
                        tz = (tz * tqz1) / Val(Me.TextBox1.Text)
                    End If
                End If
                deb = tz1
                cre = tz
                tz2 = tz2 + deb
                tqz = tqz + cre
            Next
            ' The balance is total debit minus total credit, so debits of 100 and credits of 40
            ' show 60. It is formatted with countn and passed through CDbl before display.
            trt = tz2 - tqz
            Label29.Text = CDbl(trt.ToString(countn))
        Catch ex As Exception
            ' Label29 keeps its earlier text when an error is caught here.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2586")
        End Try
    End Sub

    ''' <summary>
    ''' The server resolves the name with OBJECT_ID and returns it as [schema].[object], so an
    ''' existing table ledger in schema dbo becomes [dbo].[ledger]. An unknown name yields NULL and
    ''' raises ArgumentException.
    ''' </summary>
    Private Function QuotedTableName(name As String) As String
        Dim ad As New SqlDataAdapter("select QUOTENAME(OBJECT_SCHEMA_NAME(OBJECT_ID(@name))) + '.' + QUOTENAME(OBJECT_NAME(OBJECT_ID(@name)))", CSUD)
        ad.SelectCommand.Parameters.AddWithValue("@name", If(name, ""))
        Dim dt As New DataTable
        ad.Fill(dt)
        If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then
            Throw New ArgumentException("Invalid object name '" & name & "'.")
        End If
        Return dt.Rows(0)(0).ToString()
    End Function

End Class
