Imports System.Data.SqlClient

' Sweep of the sales and items screens: jobs mended after trying them by hand.
<Collection("program")>
Public Class SweepSalesItemsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Directories > items directory (Form62), opened again after an item with no group was saved: its node, the first
    ' of the tree (selected while the tree is drawn), is found by the search box and a double click on the found line
    ' loads its card.
    <Fact>
    Public Sub TheItemsSearchLoadsTheFirstItemOfTheTree()
        Dim f = program.MainForm()
        If Rows("select * from treetable where anumber = '3S31'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            a.ToolStripButton1.PerformClick()
                            a.TextBox1.Text = "3S31" : a.TextBox2.Text = "S3 مبيعات" : a.ComboBox1.Text = "متاجرة"
                            a.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        If Rows("select * from treetable1 where mnumber = '00S3'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim d = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            d.ToolStripButton6.PerformClick()
                            d.TextBox19.Text = "00S3" : d.TextBox18.Text = "S3 قلم بلا مجموعة"
                            d.ComboBox7.Text = CStr(Rows("select * from treetable where anumber = '3S31'").Single()("acom"))
                            d.ToolStripButton7.PerformClick()
                        End Sub)
        End If
        WithScreens(Sub(boxes)
                        Dim d = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                        Assert.True(d.TreeView1.SelectedNode IsNot Nothing AndAlso d.TreeView1.SelectedNode.Text = "S3 قلم بلا مجموعة  -00S3",
                                    "first node: " & If(d.TreeView1.SelectedNode Is Nothing, "none", d.TreeView1.SelectedNode.Text))
                        d.TextBox59.Text = "بلا مجموعة"
                        d.TextBox59.GetType().GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(d.TextBox59, {EventArgs.Empty})
                        Assert.Contains("S3 قلم بلا مجموعة  -00S3", d.ListBox12.Items.Cast(Of Object)().Select(Function(x) CStr(x)))
                        d.ListBox12.SelectedItem = "S3 قلم بلا مجموعة  -00S3"
                        d.ListBox12.GetType().GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(d.ListBox12, {EventArgs.Empty})
                        Application.DoEvents()
                        Assert.True("00S3" = d.TextBox19.Text, String.Join(" | ", boxes.Texts))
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

    ' The form of that type name that the action opens.
    Private Shared Function Opened(screen As String, action As Action) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        action()
        Application.DoEvents()
        Dim found = Application.OpenForms.Cast(Of Form)().Except(before).Where(Function(x) x.GetType().Name = screen).ToList()
        Assert.True(found.Count = 1, screen & " did not open")
        Return found(0)
    End Function
End Class
