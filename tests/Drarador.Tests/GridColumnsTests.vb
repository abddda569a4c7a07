Imports System.Data.SqlClient

' The item search grids take their columns where the code writes and reads
' them (the tick at index 0, the item code at 1, then by name).
<Collection("program")>
Public Class GridColumnsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Invoices > sales invoice (Form263, the invoice options' default): a code typed in the line that two items share
    ' opens the item search panel with them in its columns, and the ticked item goes into the invoice's line.
    <Fact>
    Public Sub TheSalesInvoiceSearchPutsTheTickedItemInTheLine()
        Dim f = Company()
        Dim was = {bas750, bas653}
        bas750 = "0" : bas653 = "0"
        Try
            WithAccounts(Sub() WithScreens(Sub(boxes)
                                               Dim inv = CType(Opened("Form263", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0402")), Form263)
                                               inv.RadioButton6.Checked = True
                                               Edit(inv.DataGridView1, 0, "Column1", "22B3")
                                               Dim found = inv.DataGridView2.Rows.Cast(Of DataGridViewRow)().SingleOrDefault(Function(r) CStr(r.Cells("Column54").Value) = "22B32")
                                               Assert.True(found IsNot Nothing, String.Join(" | ", boxes.Texts))
                                               Assert.Equal("B22b ممحاة 2", CStr(found.Cells("Column30").Value))
                                               found.Cells("Column53").Value = True
                                               inv.Button1.PerformClick()
                                               Application.DoEvents()
                                               Assert.True("22B32" = CStr(inv.DataGridView1.Rows(0).Cells("Column1").Value), String.Join(" | ", boxes.Texts))
                                               Assert.Equal("B22b ممحاة 2", CStr(inv.DataGridView1.Rows(0).Cells("Column2").Value))
                                           End Sub))
        Finally
            bas750 = was(0) : bas653 = was(1)
        End Try
    End Sub

    ' The company as FormEventsBTests makes it (financial year, a store), a sales account and two items (the
    ' erasers 22B31 and 22B32) made in the items directory (Form231).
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
        If Rows("select * from treetable where anumber = '2233'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            a.ToolStripButton1.PerformClick()
                            a.TextBox1.Text = "2233" : a.TextBox2.Text = "B22b مبيعات" : a.ComboBox1.Text = "متاجرة"
                            a.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        For Each n In {"1", "2"}
            If Rows("select * from treetable1 where mnumber = '22B3" & n & "'").Count = 0 Then
                WithScreens(Sub(boxes)
                                Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                                d.TabControl1.SelectedTab = d.TabPage3
                                Application.DoEvents()
                                d.ToolStripButton1.PerformClick()
                                d.TextBox19.Text = "22B3" & n : d.TextBox18.Text = "B22b ممحاة " & n : d.TextBox6.Text = "1.5"
                                d.ComboBox7.Text = CStr(Rows("select * from treetable where anumber = '2233'").Single()("acom"))
                                d.ToolStripButton2.PerformClick()
                            End Sub)
            End If
        Next
        Return f
    End Function

    ' Runs the steps with the invoices' accounts linked to the B22b sales account, as the invoice options set them,
    ' and as they were again after.
    Private Shared Sub WithAccounts(steps As Action)
        Dim acc = CStr(Rows("select * from treetable where anumber = '2233'").Single()("acom"))
        Dim was = {m_sel, m_sdis_s, m_tran_s, d_payment, selbox, bas656, bas410, bas411, bas412, bas413, bas334, bas338, bas38}
        m_sel = acc : m_sdis_s = acc : m_tran_s = acc : d_payment = acc : selbox = acc : bas656 = acc
        bas410 = acc : bas411 = acc : bas412 = acc : bas413 = acc : bas334 = "0" : bas338 = "0" : bas38 = acc
        Try
            steps()
        Finally
            m_sel = was(0) : m_sdis_s = was(1) : m_tran_s = was(2) : d_payment = was(3) : selbox = was(4) : bas656 = was(5)
            bas410 = was(6) : bas411 = was(7) : bas412 = was(8) : bas413 = was(9) : bas334 = was(10) : bas338 = was(11) : bas38 = was(12)
        End Try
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
End Class
