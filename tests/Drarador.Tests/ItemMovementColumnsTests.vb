Imports System.Data.SqlClient
Imports System.Reflection

' Issue 21: the item movement grid shows its opening (previous balance) row under the headers of the cells the code
' fills by index.
<Collection("program")>
Public Class ItemMovementColumnsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Stores > item movement (Form35) with the previous balance asked for: the opening row shows its date under
    ' "التاريخ", its balance under "الرصيد" and the item's unit under "وحدة الرصيد" (the grid's order put the date
    ' under the kind and the balance under the store).
    <Fact>
    Public Sub TheOpeningRowIsShownUnderItsHeaders()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        If Rows("select * from treetable where anumber = '5131'").Count = 0 Then
                            Dim tree = Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201"))
                            Ctl(Of TextBox)(tree, "TextBox1").Text = "5131"
                            Ctl(Of TextBox)(tree, "TextBox2").Text = "C51 مبيعات"
                            Ctl(Of ComboBox)(tree, "ComboBox1").Text = "متاجرة"
                            Ctl(Of RadioButton)(tree, "RadioButton6").Checked = True
                            Tool(tree, "ToolStripButton2").PerformClick()
                            tree.Close()
                        End If
                        If Rows("select * from treetable1 where mnumber = 'C51M'").Count = 0 Then
                            Dim card = Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202"))
                            Ctl(Of TextBox)(card, "TextBox5").Text = "Main"
                            Tool(card, "ToolStripButton7").PerformClick()
                            Ctl(Of TabControl)(card, "TabControl1").SelectedTab = Ctl(Of TabPage)(card, "TabPage3")
                            For Each a In {"TextBox19|C51M", "TextBox18|C51 حبر", "TextBox39|5131", "TextBox14|1", "TextBox15|1", "TextBox46|10", "TextBox28|1"}
                                Ctl(Of TextBox)(card, a.Split("|"c)(0)).Text = a.Split("|"c)(1)
                            Next
                            Ctl(Of RadioButton)(card, "RadioButton1").Checked = True
                            Ctl(Of ComboBox)(card, "ComboBox1").Text = "قطعة"
                            Ctl(Of ComboBox)(card, "ComboBox7").SelectedIndex = 0
                            Tool(card, "ToolStripButton7").PerformClick()
                            card.Close()
                        End If
                        Dim r = Opened("Form35", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0602"))
                        Ctl(Of TextBox)(r, "TextBox1").Text = "C51 حبر"
                        Dim items = Ctl(Of ListView)(r, "ListView2")
                        Assert.True(items.Items.Count > 0, String.Join(" | ", boxes.Texts))
                        items.Items(0).Selected = True
                        Raise(items, "OnDoubleClick", EventArgs.Empty)
                        Ctl(Of CheckBox)(r, "CheckBox4").Checked = True
                        Tool(r, "ToolStripButton1").PerformClick()
                        Dim g = Ctl(Of DataGridView)(r, "DataGridView1")
                        Assert.True(g.Rows.Count > 0, String.Join(" | ", boxes.Texts))
                        Dim row = g.Rows(0)
                        Assert.Equal("التاريخ", g.Columns(0).HeaderText)
                        Assert.Equal(Format(Ctl(Of DateTimePicker)(r, "DateTimePicker1").Value.AddDays(-1), "yyyy/MM/dd"), CStr(row.Cells("Column2").Value))
                        Assert.Equal("0", CStr(row.Cells("Column14").Value))
                        Assert.Equal(Ctl(Of Label)(r, "Label3").Text, CStr(row.Cells("Column20").Value))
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

    Private Shared Function Opened(name As String, action As Action) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        action()
        Application.DoEvents()
        Return Application.OpenForms.Cast(Of Form)().Except(before).Single(Function(x) x.GetType().Name = name)
    End Function

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub

    Private Shared Function Tool(f As Form, name As String) As ToolStripItem
        Return AllControls(f).OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).Single(Function(i) i.Name = name)
    End Function

    Private Shared Function Ctl(Of T As Control)(f As Form, name As String) As T
        Return CType(f.Controls.Find(name, True).Single(), T)
    End Function

    Private Shared Iterator Function AllControls(c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grandchild As Control In AllControls(child)
                Yield grandchild
            Next
        Next
    End Function
End Class
