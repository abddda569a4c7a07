Imports System.Data.SqlClient

' The items guide's assembled-item grid (Form62, Options tab, DataGridView2) writes the component's price at
' index 5 and the line total (quantity * price) at index 6, and reads its totals under the names Column16 ("السعر")
' and Column17 ("الإجمالي"); the layout has those two columns there, the cost total Column41 after them.
<Collection("program")>
Public Class AssembledItemColumnsTests
    Implements IDisposable
    Private ReadOnly program As ProgramFixture
    Private ReadOnly boxes As New MessageBoxes With {.Reply = DialogResult.OK}
    Private ReadOnly before As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each x In Application.OpenForms.Cast(Of Form)().Except(before).Where(Function(o) Not TypeOf o Is Form1).ToList()
            x.Close()
            If Not x.IsDisposed Then x.Dispose()
        Next
        boxes.Dispose()
    End Sub

    Private Function Open(Of T As Form)(item As String) As T
        ProgramFixture.ClickMenu(program.MainForm(), item)
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ' Text typed into a DataGridView cell and the cell left (CellEndEdit).
    Private Shared Sub TypeCell(grid As DataGridView, row As Integer, column As String, text As String)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        Assert.True(grid.BeginEdit(True))
        grid.EditingControl.Text = text
        grid.EndEdit()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub AssembledItem_PriceAndQuantity_GiveTheLineTotal()
        program.MainForm()
        If Count("select count(*) from stores1") = 0 Then Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        Dim goods = AddAccount("بضاعة HC62", "9621")
        ' A component item saved through the item card (TabPage3: ToolStripButton6 new, code, name, ToolStripButton7 save).
        Dim f = Open(Of Form62)("ButtonItem0202")
        f.TabControl1.SelectedTab = f.TabPage3
        Application.DoEvents()
        f.ToolStripButton6.PerformClick()
        f.TextBox19.Text = "HC62A"
        f.TextBox18.Text = "مكون HC62"
        f.CheckBox7.Checked = True
        f.ComboBox7.SelectedItem = goods
        f.ToolStripButton7.PerformClick()
        Application.DoEvents()
        Assert.Equal(1, Count("select count(*) from treetable1 where mnumber = 'HC62A'"))

        ' A new assembled item lists it with the price 10 and the quantity 2.
        f.ToolStripButton6.PerformClick()
        f.RadioButton2.Checked = True
        f.TabControl1.SelectedTab = f.TabPage8
        Application.DoEvents()
        Dim grid = f.DataGridView2
        TypeCell(grid, 0, "Column13", "HC62A")
        Assert.Equal("مكون HC62", grid.Rows(0).Cells("Column14").Value)
        TypeCell(grid, 0, "Column16", "10")
        TypeCell(grid, 0, "Column15", "2")
        grid.CurrentCell = grid.Rows(0).Cells("Column13")
        Application.DoEvents()

        Assert.Equal(10, Val(grid.Rows(0).Cells("Column16").Value))
        Assert.Equal(20, Val(grid.Rows(0).Cells("Column17").Value))
        Assert.Equal(20, Val(f.Label97.Text))
    End Sub

    ' A goods account added through the accounts guide (Form113: number, name, closing kind 3, ToolStripButton2).
    Private Function AddAccount(name As String, num As String) As String
        If Count("select count(*) from treetable where anumber = '" & num & "'") = 0 Then
            Dim a = Open(Of Form113)("ButtonItem0201")
            a.RadioButton8.Checked = False
            a.TextBox1.Text = num
            a.TextBox2.Text = name
            a.TextBox3.Text = ""
            a.ComboBox1.SelectedIndex = 2
            a.ToolStripButton2.PerformClick()
            a.Close()
        End If
        Return name & "  -" & num
    End Function

    Private Shared Function Count(sql As String) As Integer
        Using c As New SqlConnection(CSUD)
            c.Open()
            Return CInt(New SqlCommand(sql, c).ExecuteScalar())
        End Using
    End Function
End Class
