' Form81 is a partial Windows Forms class that declares controls (text boxes, labels, combo boxes,
' a date picker, and DotNetBar tabs and buttons) alongside data sets and string fields. GetNames
' runs the Windows "net view" command with no window, reads everything it prints, and passes that
' text to getMachineNameFromProcessOutput. The parser turns each "\\name" entry into a plain
' computer name in a StringCollection. On Load, the form forwards its sender and event arguments
' to Process2_Exited.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Collections.Specialized

Partial Public Class Form81
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Private WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Private WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Private WithEvents ButtonX6 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label

    Dim mnuColoring As New MenuColoring
    Dim data_set301 As New DataSet
    Dim data_set10 As New DataSet
    Dim data_set11 As New DataSet
    Dim kind_ver, comp_server1, acc1_code1 As String

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Function GetNames() As StringCollection ' this function returns the names of the computers in your network

        Dim myProcess As New Process
        Dim myProcessStartInfo As New ProcessStartInfo("net", "view")
        myProcessStartInfo.CreateNoWindow = True
        ' Standard output can only be redirected when the process is started directly, so shell
        ' execution has to stay off here.
        myProcessStartInfo.UseShellExecute = False
        myProcessStartInfo.RedirectStandardOutput = True ' we need to redirect the output because we are going to read it in this Visual Basic code

        myProcess.StartInfo = myProcessStartInfo

        myProcess.Start()

        Dim myStreamReader As StreamReader = myProcess.StandardOutput
        ' now is the time to read the output of the process
        Dim myString As String = myStreamReader.ReadToEnd
        myStreamReader.Close()
        ' Dispose releases the process object without waiting for exit; the output has already
        ' been read in full.
        myProcess.Dispose()
        Return getMachineNameFromProcessOutput(myString) ' now please go and examine the following function

    End Function
    Function getMachineNameFromProcessOutput(ByVal processOutput As String) As StringCollection
        Try
            ' Parsing starts at the first backslash. If the output contains none, IndexOf returns
            ' -1 and Substring throws, so the Catch block makes the method return Nothing.
            Dim tempString As String = processOutput.Substring(processOutput.IndexOf("\"))
            Dim history As New StringCollection
            While tempString.IndexOf("\") <> -1

                ' Takes the text from the backslash up to the next space and strips the
                ' backslashes. For example, "\\PC1 rest" gives a backslash at 0 and a space at 5,
                ' so Substring(0, 5) is "\\PC1", which becomes "PC1". If no space follows a name,
                ' the length is negative and the whole result becomes Nothing.
                Dim retVal As String = tempString.Substring(tempString.IndexOf("\"), tempString.IndexOf(" ", tempString.IndexOf("\")) - tempString.IndexOf("\")).Replace("\", String.Empty)
                history.Add(retVal)
                ' IndexOf with an empty string returns its start index, so this skips two
                ' characters past the current backslash. In the example above, the text continues
                ' from "PC1 rest" and the loop moves on to the next "\\".
                tempString = tempString.Substring(tempString.IndexOf("", tempString.IndexOf("\") + 2))

            End While
            Return history
        Catch ex As Exception
        End Try
        ' Reached only when parsing throws, so callers must handle a Nothing result rather than an
        ' empty collection.
        Return Nothing
    End Function
    Private Sub Form81_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Loading the form reuses the Process2_Exited handler, passing on the load event's own
        ' sender and arguments.
        Process2_Exited(sender, e)
    End Sub

End Class
