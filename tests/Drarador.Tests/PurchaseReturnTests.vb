Imports System.Data.SqlClient

' The purchase return (Form241) takes its line columns where its code reads them by index and by name.
<Collection("program")>
Public Class PurchaseReturnTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Invoices > purchase return (Form241): an item code typed in the line's code column is looked up and fills
    ' the line's item name.
    <Fact>
    Public Sub ACodeTypedInThePurchaseReturnLineFillsItsName()
        Dim f = Company()
        WithScreens(Sub(boxes)
                        Dim r = CType(Opened("Form241", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0406")), Form241)
                        Edit(r.DataGridView1, "Column1", "B241R1")
                        Assert.True("B241 مسطرة مرتجع" = CStr(r.DataGridView1.Rows(0).Cells("Column2").Value), String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' The company as FormEventsBTests makes it (financial year, a store), a trading account and the item B241R1
    ' made in the items directory (Form231).
    Private Function Company() As Form1
        Dim f = program.MainForm()
        If Rows("select * from stores1").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim options = CType(Opened("Form10", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1301")), Form10)
                            options.DateTimePicker1.Value = New Date(Today.Year, 1, 1)
                            options.ToolStripButton2.PerformClick()
                        End Sub)
            Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        End If
        If Rows("select * from treetable where anumber = '2241'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            a.ToolStripButton1.PerformClick()
                            a.TextBox1.Text = "2241" : a.TextBox2.Text = "B241 مشتريات" : a.ComboBox1.Text = "متاجرة"
                            a.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        If Rows("select * from treetable1 where mnumber = 'B241R1'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            d.ToolStripButton1.PerformClick()
                            d.TextBox19.Text = "B241R1" : d.TextBox18.Text = "B241 مسطرة مرتجع" : d.TextBox6.Text = "2"
                            d.ComboBox7.Text = CStr(Rows("select * from treetable where anumber = '2241'").Single()("acom"))
                            d.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Return f
    End Function

    ''' <summary>Types the text into the first row's cell, as a user does.</summary>
    Private Shared Sub Edit(g As DataGridView, column As String, text As String)
        g.CurrentCell = g.Rows(0).Cells(column)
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

    Private Shared Function Opened(screen As String, action As Action) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        action()
        Application.DoEvents()
        Dim found = Application.OpenForms.Cast(Of Form)().Except(before).Where(Function(x) x.GetType().Name = screen).ToList()
        Assert.True(found.Count = 1, screen & " did not open")
        Return found(0)
    End Function
End Class
