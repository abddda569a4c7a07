' Starts the program through the shared fixture and checks that start's state: the server points
' at the fixture's local port, both SQLite files exist in the data folder, and the demo flag and
' label are set.
Imports System.IO

<Collection("program")>
Public Class StartTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    <Fact>
    Public Sub TheThirdStartCreatesItsDatabasesAndRunsAsTheLimitedDemo()
        Dim f = program.StartedForm()
        Assert.Equal("127.0.0.1," & program.Port, server_name)
        Assert.True(File.Exists(Path.Combine(program.DataFolder, "dsorce.sqlite")))
        Assert.True(File.Exists(Path.Combine(program.DataFolder, "qui.sqlite")))
        Assert.True(f.DataGridView1.Rows.Count >= 10)
        Assert.Equal(1, CInt(demo1))
        Assert.Equal("نسخة عرض محدودة", f.Label215.Text)
        ' The invariant culture keeps the slashes literal, so the expected date matches on any
        ' machine culture.
        Assert.Equal(Date.Today.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture), miladi_date)
    End Sub
End Class
