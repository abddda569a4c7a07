Imports System.Data.SqlClient

' The item's stock recalculation (Module1's Up_date_mat, Module5's update_mat) run by the invoices and by Stores >
' item movement (Form35), in the store the purchase return offers (items G4...).
<Collection("program")>
Public Class StockBalanceFaultsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Invoices > goods-in invoice (Form177) whose row holds 2.5 pieces, then a purchase return of 1 piece whose row holds
    ' mat11 "0" (as older versions saved it), and Stores > item movement (Form35): the return stays an out row of 1 (it
    ' took the previous row's quantities as an in row) and that store's balance is 1.5 (each step was rounded).
    <Fact>
    Public Sub FractionalStockAndAnOldPurchaseReturnKeepTheirQuantities()
        Dim f = program.MainForm()
        If Rows("select * from stores1").Count = 0 Then Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        Dim acc = {Account(f, "4401", "مورد g4"), Account(f, "4402", "ادخال مواد g4"), Account(f, "4403", "الصندوق g4")}
        If Rows("select * from treetable1 where mnumber = 'G4K1'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            d.ToolStripButton1.PerformClick()
                            d.TextBox19.Text = "G4K1" : d.TextBox18.Text = "قماش g4" : d.TextBox6.Text = "3" : d.ComboBox7.Text = acc(1)
                            d.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Dim item = CStr(Rows("select * from treetable1 where mnumber = 'G4K1'").Single()("mcom"))
        Dim moves = Modify_table(Modify_table(Modify_table(item)))
        Dim column = ""
        Dim was = {bas510, bas513, bas511, bas656, bas657, bas10, repaybox, m_rebuy}
        bas510 = 1 : bas513 = 1 : bas511 = If(bas511 = "", "120", bas511) : bas656 = If(bas656 = "", acc(1), bas656) : bas657 = acc(1)
        bas10 = "0" : repaybox = acc(2) : m_rebuy = acc(1)
        Try
            WithScreens(Sub(boxes)
                            ' The return's store is the one the purchase return offers; a store's balance column follows its
                            ' place in snumber order (Up_date_mat): trem34, trem41, then trem42 on.
                            Dim r = CType(Opened("Form241", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0406")), Form241)
                            Dim store = r.ComboBox2.Text
                            r.Close()
                            Dim place = Rows("select * from stores1 order by snumber").FindIndex(Function(x) CStr(x("sname")) = store)
                            column = If(place = 0, "trem34", If(place = 1, "trem41", "trem" & (40 + place)))
                            Dim g = CType(Opened("Form177", Sub() ProgramFixture.ClickMenu(f, "ButtonItem58")), Form177)
                            g.ToolStripButton1.PerformClick()
                            g.TextBox2.Text = acc(0) : g.ComboBox2.Text = store
                            Edit(g.DataGridView1, "Column1", "G4K1") : Edit(g.DataGridView1, "Column3", "1") : Edit(g.DataGridView1, "Column7", "2")
                            g.ToolStripButton2.PerformClick()
                            r = CType(Opened("Form241", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0406")), Form241)
                            Edit(r.DataGridView1, "Column1", "G4K1") : Edit(r.DataGridView1, "Column3", "1") : Edit(r.DataGridView1, "Column7", "2")
                            r.ComboBox1.Text = "نقدي" : r.ComboBox2.Text = store
                            r.ToolStripButton2.PerformClick()
                            Execute("update " & moves & " set amo = '2.5' where bkind = N'فاتورة ادخال'")
                            Execute("update " & moves & " set mat11 = '0' where bkind = N'مرتجع شراء نقدي'")
                            Dim m = CType(Opened("Form35", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0602")), Form35)
                            m.Label26.Text = "G4K1"
                            m.ToolStripButton1.PerformClick()
                            Dim back = Rows("select * from " & moves & " where bkind = N'مرتجع شراء نقدي'")
                            Assert.True(back.Count = 1, String.Join(" | ", boxes.Texts))
                            Assert.Equal({0.0, 1.0}, {Val(CStr(back(0)("a_in"))), Val(CStr(back(0)("a_out")))})
                        End Sub)
        Finally
            bas510 = was(0) : bas513 = was(1) : bas511 = was(2) : bas656 = was(3) : bas657 = was(4) : bas10 = was(5) : repaybox = was(6) : m_rebuy = was(7)
        End Try
        Assert.Equal(1.5, Val(CStr(Rows("select * from treetable1 where mnumber = 'G4K1'").Single()(column))))
    End Sub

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

    Private Shared Sub Execute(sql As String)
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand(sql, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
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

    ' Types the text into the first row's cell, as a user does.
    Private Shared Sub Edit(g As DataGridView, column As String, text As String)
        g.CurrentCell = g.Rows(0).Cells(column)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        g.EndEdit()
        Application.DoEvents()
    End Sub
End Class
