Imports System.IO

<Collection("program")>
Public Class StartTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    <Fact>
    Public Sub TheThirdStartOpensForm1AndCreatesItsDatabases()
        Using boxes As New MessageBoxes
            Dim f As New Form1
            f.Show()
            Application.DoEvents()
            Assert.Equal("127.0.0.1," & program.Port, server_name)
            Assert.True(File.Exists(Path.Combine(program.DataFolder, "dsorce.sqlite")), String.Join(" | ", boxes.Texts))
            Assert.True(File.Exists(Path.Combine(program.DataFolder, "qui.sqlite")))
            f.Close()
        End Using
    End Sub
End Class
