' Test helpers: the SQL Server stand-in started for the tests with the program's Server setting pointed at it, the
' state the program leaves after its two protected starts (the tests begin behind the protection check), and the
' program's message boxes answered so that a test is not held by them.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Public Class ProgramFixture
    Implements IDisposable

    Public ReadOnly Port As Integer
    Public ReadOnly DataFolder As String
    Private ReadOnly server As Process

    Public Sub New()
        Dim root = RepositoryRoot()
        DataFolder = Path.Combine(Path.GetTempPath(), "drarador-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(DataFolder)
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("NTLM_USER_FILE")) Then
            Dim ntlm = Path.Combine(DataFolder, "ntlm")
            File.WriteAllText(ntlm, "WORKGROUP:drarador:drarador" & vbLf)
            Environment.SetEnvironmentVariable("NTLM_USER_FILE", ntlm)
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        server = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" {2}",
            Path.Combine(root, "stubs", "SqlServer", "bin", "Debug", "net48", "SqlServerStandIn.exe"), DataFolder, Port)) With {
            .UseShellExecute = False, .RedirectStandardError = True})
        AddHandler server.ErrorDataReceived, Sub(s, e) Return
        server.BeginErrorReadLine()
        Dim deadline = DateTime.Now.AddSeconds(30)
        Do
            Try
                Using c As New TcpClient("127.0.0.1", Port)
                End Using
                Exit Do
            Catch ex As SocketException
                If DateTime.Now > deadline Then Throw
                Threading.Thread.Sleep(100)
            End Try
        Loop
        ' The program's Server setting points at the stand-in; the protection nag counter stands where the program
        ' leaves it after its first two starts without the drive (the third start runs as the limited demo).
        SaveSetting("Drarador2004", "Karim_Nader", "Server", "127.0.0.1," & Port)
        SaveSetting("DraradorSoft", "corere", "con", "4")
        SaveSetting("xday1n", "software", "update", "ZA")
    End Sub

    Public Shared Function RepositoryRoot() As String
        Dim d = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until Directory.Exists(Path.Combine(d.FullName, "stubs"))
            d = d.Parent
        Loop
        Return d.FullName
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            server.Kill()
        Catch ex As InvalidOperationException
        End Try
    End Sub
End Class

<CollectionDefinition("program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class

''' <summary>Answers every message box the program shows while it is alive with Reply, keeping their texts.</summary>
Public Class MessageBoxes
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Public Reply As DialogResult = DialogResult.Cancel
    Private ReadOnly timer As New Timer With {.Interval = 50}

    Public Sub New()
        AddHandler timer.Tick, AddressOf Answer
        timer.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                f.DialogResult = Reply
                f.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub
End Class
