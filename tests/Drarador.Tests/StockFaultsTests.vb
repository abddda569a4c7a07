Imports System.Data.SqlClient

' Issue 36: stock and manufacturing faults, each job driven through its screen from Form1's menus (accounts 36xx,
' items I36..., the company's first store).
<Collection("program")>
Public Class StockFaultsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Industry > manufacturing invoice (Form74): the raw material's out row and the product's in row keep their
    ' quantities when Stores > item movement (Form35) recalculates each item (update_mat).
    <Fact>
    Public Sub ManufacturingStockRowsSurviveTheRecalculation()
        Dim f = Company()
        Dim store = CStr(Rows("select * from stores1 order by serial").First()("sname"))
        Dim acc = {Account(f, "3601", "مواد أولية ب36"), Account(f, "3602", "مواد مصنعة ب36")}
        Dim made = {Item(f, "I36R1", "خشب ب36", acc(0)), Item(f, "I36F1", "كرسي ب36", acc(0))}
        WithScreens(Sub(boxes)
                        Dim m = CType(Opened("Form74", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0410")), Form74)
                        m.TextBox1.Text = acc(0) : m.TextBox2.Text = acc(1)
                        m.ComboBox1.Text = store : m.ComboBox2.Text = store
                        Edit(m.DataGridView1, "Column6", "I36R1") : Edit(m.DataGridView1, "Column2", "2") : Edit(m.DataGridView1, "Column4", "3")
                        Edit(m.DataGridView4, "Column40", "I36F1") : Edit(m.DataGridView4, "Column42", "1") : Edit(m.DataGridView4, "Column44", "6")
                        m.ToolStripButton11.PerformClick()
                        For Each code In {"I36R1", "I36F1"}
                            Dim r = CType(Opened("Form35", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0602")), Form35)
                            r.Label26.Text = code
                            r.ToolStripButton1.PerformClick()
                            r.Close()
                        Next
                    End Sub)
        Assert.Equal(2.0, Val(CStr(Moves(made(0)).Single(Function(r) CStr(r("bkind")) = "تصنيع إخراج")("a_out"))))
        Assert.Equal(1.0, Val(CStr(Moves(made(1)).Single(Function(r) CStr(r("bkind")) = "تصنيع إدخال")("a_in"))))
    End Sub

    ' Invoices > goods-in invoice (Form177): an invoice brought back by its number shows its two accounts where they
    ' were typed, the price in the price column and the total saved.
    <Fact>
    Public Sub AGoodsInInvoiceIsBroughtBackAsSaved()
        Dim f = Company()
        Dim acc = {Account(f, "3603", "مورد ب36"), Account(f, "3604", "ادخال مواد ب36")}
        Item(f, "I36P1", "قلم ب36", acc(1))
        Dim shown = {bas510, bas513, bas511, bas656, bas657}
        bas510 = 1 : bas513 = 1 : bas511 = If(bas511 = "", "120", bas511) : bas656 = If(bas656 = "", acc(1), bas656) : bas657 = acc(1)
        Try
            WithScreens(Sub(boxes)
                            Dim g = CType(Opened("Form177", Sub() ProgramFixture.ClickMenu(f, "ButtonItem58")), Form177)
                            g.ToolStripButton1.PerformClick()
                            Dim number = g.ToolStripTextBox1.Text
                            g.TextBox2.Text = acc(0)
                            Edit(g.DataGridView1, "Column1", "I36P1") : Edit(g.DataGridView1, "Column3", "4") : Edit(g.DataGridView1, "Column7", "2")
                            g.ToolStripButton2.PerformClick()
                            g.ToolStripButton1.PerformClick()
                            g.ToolStripTextBox1.Text = number
                            Raise(g.ToolStripTextBox1.Control, "OnLeave", EventArgs.Empty)
                            Assert.Equal({acc(0), acc(1), "2", "8"}, {g.TextBox2.Text, g.ComboBox10.Text, CStr(g.DataGridView1.Rows(0).Cells("Column7").Value), g.Label3.Text})
                        End Sub)
        Finally
            bas510 = shown(0) : bas513 = shown(1) : bas511 = shown(2) : bas656 = shown(3) : bas657 = shown(4)
        End Try
    End Sub

    ' Invoices > import invoice (Form77): printing with no logo saved (no hamzaph row) shows the preview without a
    ' logo and no message.
    <Fact>
    Public Sub AnImportInvoiceIsPrintedWithoutALogo()
        Dim f = Company()
        WithScreens(Sub(boxes)
                        Dim i = Opened("Form77", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0411"))
                        boxes.Texts.Clear()
                        Using dialogs As New PrintDialogs
                            Opened("Form76", Sub() CType(i, Form77).ToolStripButton4.PerformClick())
                        End Using
                        Assert.Empty(boxes.Texts)
                    End Sub)
    End Sub

    ' An account made in the chart of accounts (Form113), as a trading account; its full name (acom).
    Private Function Account(f As Form1, number As String, name As String) As String
        If Rows("select * from treetable where anumber = '" & number & "'").Count = 0 Then
            WithScreens(Sub()
                            Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            t.ToolStripButton1.PerformClick()
                            t.TextBox1.Text = number : t.TextBox2.Text = name : t.ComboBox1.Text = "متاجرة"
                            t.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Return CStr(Rows("select * from treetable where anumber = '" & number & "'").Single()("acom"))
    End Function

    ' An item made in the items directory (Form231) with a cost of 3 and its goods account; its full name (mcom).
    Private Function Item(f As Form1, code As String, name As String, account As String) As String
        If Rows("select * from treetable1 where mnumber = '" & code & "'").Count = 0 Then
            WithScreens(Sub()
                            Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            d.ToolStripButton1.PerformClick()
                            d.TextBox19.Text = code : d.TextBox18.Text = name : d.TextBox6.Text = "3" : d.ComboBox7.Text = account
                            d.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Return CStr(Rows("select * from treetable1 where mnumber = '" & code & "'").Single()("mcom"))
    End Function

    ' The company with a store, as the other stock tests make it.
    Private Function Company() As Form1
        Dim f = program.MainForm()
        If Rows("select * from stores1").Count = 0 Then Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        Return f
    End Function

    Private Shared Function Moves(item As String) As List(Of DataRow)
        Return Rows("select * from " & Modify_table(Modify_table(Modify_table(item))))
    End Function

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

    ' Types the text into the first row's cell, as a user does.
    Private Shared Sub Edit(g As DataGridView, column As String, text As String)
        g.CurrentCell = g.Rows(0).Cells(column)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        g.EndEdit()
        Application.DoEvents()
    End Sub

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub

    ' Cancels the print dialog the preview opens once its report is shown.
    Private Class PrintDialogs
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
End Class
