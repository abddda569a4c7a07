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
    Private ReadOnly windowManager As Process

    Public Sub New()
        Dim root = RepositoryRoot()
        ' A window manager on the test display: without one Mono knows no active window, and the screens that place
        ' themselves by Form.ActiveForm (Form25, Form38, Form39, Form46, Form47) cannot open.
        windowManager = Process.Start(New ProcessStartInfo("openbox") With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
        windowManager.BeginErrorReadLine()
        windowManager.BeginOutputReadLine()
        Threading.Thread.Sleep(500)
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
        ' The stand-in's errors (each failed statement with its SQL) are kept in DataFolder/sql.log.
        Dim log = Path.Combine(DataFolder, "sql.log")
        AddHandler server.ErrorDataReceived, Sub(s, e) If e.Data IsNot Nothing Then File.AppendAllText(log, e.Data & vbLf)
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
        ' The Gregorian calendar, as Windows' regional settings have it (Mono's registry has no such value).
        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "iCalendarType", "1")
    End Sub

    ' The program's main window, made once per test run as a user makes it. StartedForm: the program's own Form1 (its
    ' default instance, as My.MyApplication starts it) shown, so that its start runs (the third start: the limited
    ' demo); it waits about a minute once, while the licence connections refuse. MainForm: then File > New database,
    ' the panel's boxes filled and ButtonX2 clicked (Process4 creates the company database Company, its tables and its
    ' first user User/Password), the company's row clicked in the list, user and password typed in the login box and
    ' Button17 clicked (Process7 logs in and opens the menus by the user's rights). Tests of screens start from it:
    '     Dim f = program.MainForm() : ProgramFixture.ClickMenu(f, "ButtonItem0201") : ...
    ' Message boxes the program shows meanwhile are answered with Cancel (wrap a test's own steps in MessageBoxes).
    Public Const Company As String = "testco", User As String = "admin", Password As String = "1234"
    Private main As Form1, loggedIn As Boolean

    Public Function StartedForm() As Form1
        If main Is Nothing Then
            Using New MessageBoxes
                main = Drarador.My.MyProject.Forms.Form1
                main.Show()
                Application.DoEvents()
            End Using
        End If
        Return main
    End Function

    Public Function MainForm() As Form1
        Dim f = StartedForm()
        If loggedIn Then Return f
        Using New MessageBoxes
            ClickMenu(f, "ButtonItem0102")
            f.TextBox3.Text = Company
            f.TextBox8.Text = "Test Company"
            f.TextBox14.Text = User
            f.TextBox13.Text = Password
            Click(f, "ButtonX2")
            LogIn(f, User, Password)
        End Using
        loggedIn = True
        Return f
    End Function

    ''' <summary>Opens the login box on the company's row of the list, types user and password and clicks Button17.</summary>
    Public Shared Sub LogIn(f As Form1, user As String, password As String)
        ' After a refused log-in the box stays open and the user types again; a click on the row would close it.
        If Not f.GroupBox1.Visible Then
            Dim row = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Column1").Value) = Company)
            f.DataGridView1.CurrentCell = row.Cells("Column1")
            Dim bounds = f.DataGridView1.GetCellDisplayRectangle(0, row.Index, False)
            f.DataGridView1.GetType().GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.DataGridView1, {New MouseEventArgs(MouseButtons.Left, 1, bounds.X + 5, bounds.Y + 5, 0)})
            Application.DoEvents()
        End If
        f.ComboBox10.Text = user
        f.TextBox2.Text = password
        f.Button17.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks the control of that name on the form, as a user does.</summary>
    Public Shared Sub Click(f As Form, name As String)
        Dim b = CType(f.Controls.Find(name, True).Single(), Button)
        Assert.True(b.Enabled AndAlso b.Visible, name & " can't be clicked")
        b.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Saves a sales invoice (Form263) whose items have no stock, as a company that sells a quantity run out
    ''' does (Form72's CheckBox51, bas417 "1"): ToolStripButton2, then the stock panel's confirmation Button8.</summary>
    Public Shared Sub SaveSaleWithoutStock(invoice As Form)
        Dim was = bas417
        bas417 = "1"
        Try
            AllControls(invoice).OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).Single(Function(i) i.Name = "ToolStripButton2").PerformClick()
            Application.DoEvents()
            If invoice.Controls.Find("GroupBox22", True).Single().Visible Then Click(invoice, "Button8")
        Finally
            bas417 = was
        End Try
    End Sub

    ''' <summary>The menu item of that name in the form's menu bars, with the menus above it (the first is on the bar).</summary>
    Public Shared Function MenuPath(f As Form, name As String) As List(Of ToolStripItem)
        For Each strip As MenuStrip In AllControls(f).OfType(Of MenuStrip)()
            Dim found = MenuPath(strip.Items, name)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Shared Function MenuPath(items As ToolStripItemCollection, name As String) As List(Of ToolStripItem)
        For Each item As ToolStripItem In items
            If item.Name = name Then Return New List(Of ToolStripItem) From {item}
            Dim menu = TryCast(item, ToolStripDropDownItem)
            If menu IsNot Nothing Then
                Dim found = MenuPath(menu.DropDownItems, name)
                If found IsNot Nothing Then
                    found.Insert(0, item)
                    Return found
                End If
            End If
        Next
        Return Nothing
    End Function

    Private Shared Iterator Function AllControls(c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grandchild As Control In AllControls(child)
                Yield grandchild
            Next
        Next
    End Function

    ''' <summary>Clicks the menu item of that name as a user does: it and each menu on its way are shown and enabled.</summary>
    Public Shared Sub ClickMenu(f As Form, name As String)
        Dim path = MenuPath(f, name)
        Assert.True(path IsNot Nothing, name & " is in no menu")
        For Each item As ToolStripItem In path
            Assert.True(item.Available AndAlso item.Enabled, name & ": " & item.Name & " is hidden or disabled")
        Next
        path.Last().PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Closes every form that is open now and was not in before (the forms a test opened); one that Mono
    ''' leaves undisposed (hidden, or closed in its Load) is disposed, or Mono finalizes it at exit and crashes.</summary>
    Public Shared Sub CloseOpened(before As IEnumerable(Of Form))
        For Each x As Form In Application.OpenForms.Cast(Of Form)().Except(before).ToList()
            x.Close()
            If Not x.IsDisposed Then x.Dispose()
        Next
        Application.DoEvents()
    End Sub

    Public Shared Function RepositoryRoot() As String
        Dim d = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until Directory.Exists(Path.Combine(d.FullName, "stubs"))
            d = d.Parent
        Loop
        Return d.FullName
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms still open, the main window among them, are disposed before the run ends (see CloseOpened).
        Using New MessageBoxes
            CloseOpened({})
        End Using
        For Each p In {server, windowManager}
            Try
                p.Kill()
            Catch ex As InvalidOperationException
            End Try
        Next
    End Sub
End Class

<CollectionDefinition("program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class

''' <summary>Cancels every print dialog (DialogForm under Mono) shown while it is alive, such as the one a report's
''' preview opens once its report is shown.</summary>
Public Class PrintDialogs
    Implements IDisposable
    Private ReadOnly timer As New Timer With {.Interval = 50}

    Public Sub New()
        AddHandler timer.Tick, Sub()
                                   For Each d As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "DialogForm").ToList()
                                       d.DialogResult = DialogResult.Cancel
                                   Next
                               End Sub
        timer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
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
