Imports System.Data.SqlClient

' Issue 19: a company made through File > New database (Process4) has run the program's numbered upgrade steps, so it
' has their settings defaults and the tables they make, and the tables its screens read and write that no step makes.
<Collection("program")>
Public Class NewCompanyTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    Private Shared Function Value(sql As String) As String
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter(sql, CSUD)
        da.SelectCommand.Parameters.AddWithValue("@p0", ProgramFixture.User)
        da.Fill(ds)
        Return CStr(ds.Tables(0).Rows(0)(0))
    End Function

    ' bas435 "220" is apd_bc's, the user's basics2 row with its colour tahdith191's; drarador_ph01/ph03 are tahdith193's.
    <Fact>
    Public Sub ANewCompanyHasTheUpgradeStepsSettingsAndTables()
        program.MainForm()
        Assert.Equal("220", Value("select bas435 from basics1 where uname = @p0"))
        Assert.Equal("#6495ed", Value("select bas676 from basics2 where uname = @p0"))
        Dim missing As New List(Of String)
        For Each t In {"drarador_ph01", "drarador_ph03", "drarador012", "drarador013", "hamzatt", "libraw02", "libraa17"}
            Try
                Call New SqlDataAdapter("select * from " & t & " where 1 = 0", CSUD).Fill(New DataSet)
            Catch ex As SqlException
                missing.Add(t)
            End Try
        Next
        Assert.Empty(missing)
    End Sub
End Class
