' Stand-in for Crystal Reports' CrystalDecisions.CrystalReports.Engine (the report engine).
' A report keeps the names of the tables it reads and the logon handed to each; the layout (.rpt) is
' not rebuilt, so the engine hands the tables' rows to the viewer as they are.
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>
    ''' A report. The program's report classes (CrystalReportN) name the tables their layout reads.
    ''' </summary>
    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private ReadOnly reportDatabase As New Database

        Public Sub New(ByVal ParamArray tableNames() As String)
            For Each tableName As String In tableNames
                reportDatabase.Tables.Add(New Table(tableName))
            Next
        End Sub

        Public ReadOnly Property Database As Database
            Get
                Return reportDatabase
            End Get
        End Property
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    Public Class Tables
        Inherits System.Collections.ObjectModel.Collection(Of Table)
    End Class

    ''' <summary>
    ''' One table a report reads, with the logon its rows are read with.
    ''' </summary>
    Public Class Table
        Private appliedLogOn As New TableLogOnInfo

        Friend Sub New(ByVal tableName As String)
            Name = tableName
        End Sub

        Public ReadOnly Property Name As String

        Public ReadOnly Property LogOnInfo As TableLogOnInfo
            Get
                Dim info As New TableLogOnInfo
                info.ConnectionInfo = appliedLogOn.ConnectionInfo
                Return info
            End Get
        End Property

        Public Sub ApplyLogOnInfo(ByVal logOnInfo As TableLogOnInfo)
            appliedLogOn = logOnInfo
        End Sub

        ''' <summary>
        ''' Reads the table's rows from the server and database of the applied logon.
        ''' </summary>
        Friend Function ReadRows() As DataTable
            Dim info As ConnectionInfo = appliedLogOn.ConnectionInfo
            Dim connectionString As String = "Data Source=" & info.ServerName & ";Initial Catalog=" & info.DatabaseName
            If info.IntegratedSecurity Then
                connectionString &= ";Integrated Security=SSPI"
            Else
                connectionString &= ";User ID=" & info.UserID & ";Password=" & info.Password
            End If
            Dim rows As New DataTable(Name)
            Using adapter As New System.Data.SqlClient.SqlDataAdapter("select * from " & Name, connectionString)
                adapter.Fill(rows)
            End Using
            Return rows
        End Function
    End Class

End Namespace
