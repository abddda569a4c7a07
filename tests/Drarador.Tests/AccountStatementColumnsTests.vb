Imports System.Data.SqlClient
Imports System.Reflection

' The chart of accounts' statement grid shows each movement under the headers of the cells the code fills.
<Collection("program")>
Public Class AccountStatementColumnsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Directories > chart of accounts (Form113), an account found by its name with the movements tab chosen: a journal
    ' voucher's line (Form120) shows its date under "التاريخ" and its kind and number under theirs (the kind and
    ' number columns stood at the date's and debit's places and took their cells).
    <Fact>
    Public Sub AnAccountsMovementIsShownUnderItsHeaders()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        For Each a In {"3671:C36 صندوق", "3672:C36 رأس المال"}
                            If Rows("select * from treetable where anumber = '" & a.Split(":"c)(0) & "'").Count = 0 Then
                                Dim tree = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                                tree.ToolStripButton1.PerformClick()
                                tree.TextBox1.Text = a.Split(":"c)(0) : tree.TextBox2.Text = a.Split(":"c)(1) : tree.ComboBox1.Text = "ميزانية"
                                tree.RadioButton6.Checked = True
                                tree.ToolStripButton2.PerformClick()
                                tree.Close()
                            End If
                        Next
                        Dim voucher = CType(Opened("Form120", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0301")), Form120)
                        Edit(voucher.DataGridView1, 0, "Column8", "3671")
                        Edit(voucher.DataGridView1, 0, "Column2", "40")
                        Edit(voucher.DataGridView1, 1, "Column8", "3672")
                        Edit(voucher.DataGridView1, 1, "Column1", "40")
                        voucher.TextBox1.Text = "C36 كشف"
                        voucher.ToolStripButton2.PerformClick()
                        Application.DoEvents()
                        voucher.Close()
                        Dim chart = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                        chart.TabControl1.SelectedTab = chart.TabPage7
                        Application.DoEvents()
                        ' The account the tree opens on is selected already; the other one of the voucher is searched.
                        Dim account = If(chart.TreeView1.SelectedNode IsNot Nothing AndAlso chart.TreeView1.SelectedNode.Text = "C36 صندوق  -3671", "C36 رأس المال  -3672", "C36 صندوق  -3671")
                        chart.TextBox21.Text = account
                        Raise(chart.TextBox21, "OnLeave", EventArgs.Empty)
                        chart.ListBox12.SelectedIndex = 0
                        Raise(chart.ListBox12, "OnDoubleClick", EventArgs.Empty)
                        Dim row = chart.DataGridView1.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) CStr(r.Cells("Column19").Value & "") = "قيد")
                        Assert.True(row IsNot Nothing, chart.Label27.Text & ": " & String.Join(" | ", boxes.Texts))
                        Assert.Equal("التاريخ", chart.DataGridView1.Columns(0).HeaderText)
                        Assert.Equal(Format(Today, "yyyy/MM/dd"), CStr(row.Cells(0).Value))
                        Assert.Equal(account, CStr(row.Cells("DataGridViewTextBoxColumn4").Value))
                    End Sub)
    End Sub

    ''' <summary>Types the text into the grid's cell, as a user does.</summary>
    Private Shared Sub Edit(g As DataGridView, row As Integer, column As String, text As String)
        g.CurrentCell = g.Rows(row).Cells(column)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        g.EndEdit()
        Application.DoEvents()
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

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub
End Class
