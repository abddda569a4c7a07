Imports System.Data.SqlClient

' Right-click menus joined to the screens' grids: each grid opens its menu.
<Collection("program")>
Public Class ContextMenusTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Invoices > material transfer (Form66): the lines grid's right-click menu inserts a blank line above the
    ' current one, so the line typed there moves down one row.
    <Fact>
    Public Sub TheTransferLinesGridMenuInsertsALineAboveTheCurrentOne()
        Dim f = program.MainForm()
        If Rows("select * from stores1").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim options = CType(Opened("Form10", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1301")), Form10)
                            options.DateTimePicker1.Value = New Date(Today.Year, 1, 1)
                            options.ToolStripButton2.PerformClick()
                        End Sub)
            Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        End If
        WithScreens(Sub(boxes)
                        Dim t = CType(Opened("Form66", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0407")), Form66)
                        Dim g = t.DataGridView1
                        g.Rows(1).Cells("Column2").Value = "B22n line"
                        g.CurrentCell = g.Rows(1).Cells("Column2")
                        Application.DoEvents()
                        Dim menu = g.ContextMenuStrip
                        Assert.True(menu IsNot Nothing, "the lines grid has no right-click menu")
                        menu.Items.Cast(Of ToolStripItem)().Single(Function(i) i.Name = "ToolStripMenuItem15").PerformClick()
                        Application.DoEvents()
                        Assert.Equal("B22n line", CStr(g.Rows(2).Cells("Column2").Value))
                        Assert.True(g.Rows(1).Cells("Column2").Value Is Nothing, String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    Private Shared Function Rows(sql As String) As List(Of DataRow)
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function

    ' Runs the steps with the message boxes answered OK, then closes every screen they left open.
    Private Shared Sub WithScreens(steps As Action(Of MessageBoxes))
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                steps(boxes)
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' The form of that class that the action opened.
    Private Shared Function Opened(name As String, open As Action) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        open()
        Application.DoEvents()
        Dim found = Application.OpenForms.Cast(Of Form)().Except(before).FirstOrDefault(Function(x) x.GetType().Name = name)
        Assert.True(found IsNot Nothing, name & " did not open")
        Return found
    End Function
End Class
