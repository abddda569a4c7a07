Imports System.Data.SqlClient

' On the company made through File > New database: the payment order (Form256) starts a new request and
' saves its line, takes a line's price with tax at a fractional VAT rate, totals a line typed after a blank row,
' prints its amount's fraction in words and opens from the vouchers search, the asset card (Form128) starts a new
' card and asks to save it, the total sales journal (Form165) leaves the first user's branch free, and a new sales
' invoice (Form263) has its rate.
<Collection("program")>
Public Class NewCompanyBillAssetTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    Private Shared Function Rows(sql As String) As DataRowCollection
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return ds.Tables(0).Rows
    End Function

    Private Shared Sub AStore()
        If Rows("select * from stores1").Count = 0 Then Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
    End Sub

    ' Vouchers > Payment orders: the new request takes the second entry of ComboBox21 and ComboBox1 and the first store
    ' of ComboBox2; a line typed in the grid is saved under the payee.
    <Fact>
    Public Sub APaymentOrderSavesItsLine()
        Dim f = program.MainForm()
        AStore()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0307")
                Assert.Empty(boxes.Texts)
                Dim p = Application.OpenForms.OfType(Of Form256)().Single()
                p.TextBox1.Text = "b19g payee"
                p.DataGridView1.Rows(0).Cells("Column1").Value = "b19g stationery"
                p.DataGridView1.Rows(0).Cells("Column2").Value = "2"
                p.DataGridView1.Rows(0).Cells("Column3").Value = "50"
                p.ToolStripButton2.PerformClick()
                Application.DoEvents()
                Assert.Contains("تم اضافة اذن الصرف بنجاح", boxes.Texts)
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
        Dim r = Rows("select * from drarador50 where taa03 = 'b19g payee'")
        Assert.Equal(1, r.Count)
        Assert.Equal("b19g stationery", CStr(r(0)("taa10")))
    End Sub

    ' Vouchers > Payment orders, taxable purchases, with a VAT rate of 7.5 (the file options' rates, as Form10 saves them):
    ' the price with tax typed on a line gives its price before tax, 107.5 / 1.075 = 100.
    <Fact>
    Public Sub APaymentOrderLineTakesAFractionalVatRate()
        Dim f = program.MainForm()
        AStore()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim was = {bas654, bas720, bas723, bas726}
        bas654 = "7.5" : bas720 = "7.5" : bas723 = "7.5" : bas726 = "7.5"
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0307")
                Dim p = Application.OpenForms.OfType(Of Form256)().Single()
                p.ComboBox4.SelectedIndex = p.ComboBox4.Items.IndexOf("مشتريات ضريبية")
                Cells(p.DataGridView1, 0, "Column1|b72 fee", "Column2|1", "Column6|107.5")
                Assert.True(Val(p.DataGridView1.Rows(0).Cells("Column3").Value) = 100, String.Join(" // ", boxes.Texts))
            Finally
                bas654 = was(0) : bas720 = was(1) : bas723 = was(2) : bas726 = was(3)
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' Vouchers > Payment orders: a line typed after a row left blank counts in the total before tax (10 + 20).
    <Fact>
    Public Sub APaymentOrderTotalsALineAfterABlankRow()
        Dim f = program.MainForm()
        AStore()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0307")
                Dim p = Application.OpenForms.OfType(Of Form256)().Single()
                Cells(p.DataGridView1, 0, "Column1|b72 ink", "Column2|1", "Column3|10")
                Cells(p.DataGridView1, 2, "Column1|b72 toner", "Column2|1", "Column3|20")
                Assert.True(Val(p.Label26.Text) = 30, p.Label26.Text & " // " & String.Join(" // ", boxes.Texts))
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' Vouchers > Payment orders: a request of 12.9 printed writes its amount in words with the fraction as ninety
    ' (90), not nine.
    <Fact>
    Public Sub APaymentOrderPrintsAFractionOfNineAsNinety()
        Dim f = program.MainForm()
        AStore()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0307")
                Dim p = Application.OpenForms.OfType(Of Form256)().Single()
                p.TextBox1.Text = "b86 payee"
                Cells(p.DataGridView1, 0, "Column1|b86 paper", "Column2|1", "Column3|12.9")
                p.ToolStripButton2.PerformClick()
                Application.DoEvents()
                Dim number = Rows("select * from drarador50 where taa03 = 'b86 payee'").Cast(Of DataRow)().Max(Function(r) CInt(Val(r("taa01"))))
                p.lod_card(number)
                p.DataGridView1.CurrentCell = p.DataGridView1.Rows(0).Cells("Column1")
                Using New PrintDialogs
                    p.ToolStripButton4.PerformClick()
                    Application.DoEvents()
                End Using
                Dim words = Get_String_A("12") & " " & bas42 & " و " & Get_String_A("90") & " " & bas511
                Assert.True(Rows("select * from caltevik").Cast(Of DataRow)().Any(Function(x) x.ItemArray.Contains(words)), String.Join(" // ", boxes.Texts))
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' Vouchers > Vouchers search (Form257): a payment order found by its statement (TextBox8, taa08) and
    ' double-clicked opens in the payment order screen (Form256) with its number.
    <Fact>
    Public Sub APaymentOrderFoundInTheSearchOpensInItsScreen()
        Dim f = program.MainForm()
        AStore()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0307")
                Dim p = Application.OpenForms.OfType(Of Form256)().Single()
                p.TextBox1.Text = "b86s payee"
                p.TextBox8.Text = "b86s statement"
                Cells(p.DataGridView1, 0, "Column1|b86s paper", "Column2|1", "Column3|5")
                p.ToolStripButton2.PerformClick()
                Application.DoEvents()
                p.Close()
                Application.DoEvents()
                Dim number = Rows("select * from drarador50 where taa03 = 'b86s payee'").Cast(Of DataRow)().Max(Function(r) CInt(Val(r("taa01"))))
                ProgramFixture.ClickMenu(f, "ButtonItem90")
                Dim s = Application.OpenForms.OfType(Of Form257)().Single()
                s.TextBox1.Text = "b86s statement"
                Application.DoEvents()
                s.DataGridView1.CurrentCell = s.DataGridView1.Rows(0).Cells("Column4")
                Dim mouse As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
                GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(s.DataGridView1, {mouse})
                GetType(Control).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(s.DataGridView1, {New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)})
                Application.DoEvents()
                Assert.Single(Application.OpenForms.OfType(Of Form257)())
                Dim o = Application.OpenForms.OfType(Of Form256)().Single()
                Assert.Equal(CStr(number), o.ToolStripTextBox1.Text)
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' Types each COLUMN|value into the grid's row, as a user does (the edit's end runs CellEndEdit).
    ' Vouchers > Payment orders: with its lines' rows not writable, an edit keeps the request's stored line and a new
    ' request stays on screen, neither with a success message (the edit deleted the lines, lost them and reported
    ' success; the new request reported success and was cleared).
    <Fact>
    Public Sub APaymentOrderWhoseLinesCannotBeWrittenIsKept()
        Dim f = program.MainForm()
        AStore()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0307")
                Dim p = Application.OpenForms.OfType(Of Form256)().Single()
                p.TextBox1.Text = "b90k payee"
                Cells(p.DataGridView1, 0, "Column1|b90k paper", "Column2|1", "Column3|5")
                p.ToolStripButton2.PerformClick()
                Application.DoEvents()
                Dim number = CInt(Val(Rows("select * from drarador50 where taa03 = 'b90k payee'")(0)("taa01")))
                p.lod_card(number)
                boxes.Texts.Clear()
                Execute("alter table drarador50 add g4extra varchar(10)")
                Try
                    Cells(p.DataGridView1, 0, "Column3|7")
                    p.ToolStripButton2.PerformClick()
                    Application.DoEvents()
                    p.ToolStripButton1.PerformClick()
                    p.TextBox1.Text = "b90k new payee"
                    Cells(p.DataGridView1, 0, "Column1|b90k ink", "Column2|1", "Column3|3")
                    p.ToolStripButton2.PerformClick()
                    Application.DoEvents()
                Finally
                    Execute("alter table drarador50 drop column g4extra")
                End Try
                Assert.Equal("5", CStr(Rows("select * from drarador50 where taa03 = 'b90k payee'")(0)("taa12")))
                Assert.Equal("b90k new payee", p.TextBox1.Text)
                Assert.DoesNotContain("تم تعديل اذن الصرف بنجاح", boxes.Texts)
                Assert.DoesNotContain("تم اضافة اذن الصرف بنجاح", boxes.Texts)
            Finally
                ProgramFixture.CloseOpened(before)
                Execute("delete from drarador50 where taa03 like 'b90k%'")
            End Try
        End Using
    End Sub

    Private Shared Sub Execute(sql As String)
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand(sql, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Sub Cells(g As DataGridView, row As Integer, ParamArray values As String())
        For Each c In values
            Dim p = c.Split("|"c)
            g.CurrentCell = g.Rows(row).Cells(p(0))
            g.BeginEdit(True)
            g.EditingControl.Text = p(1)
            g.EndEdit()
            Application.DoEvents()
        Next
    End Sub

    ' Modules > Fixed assets > Asset card: the new card takes the first entry of ComboBox6 and ComboBox3, and saving an
    ' asset number asks for the confirmation.
    <Fact>
    Public Sub TheAssetCardStartsANewCardAndAsksToSaveIt()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0802")
                Assert.Empty(boxes.Texts)
                Dim c = Application.OpenForms.OfType(Of Form128)().Single()
                c.TextBox82.Text = "b19g-A1"
                c.ToolStripButton2.PerformClick()
                Application.DoEvents()
                Assert.Equal({"هل تريد حفظ بطاقة تعرف الاصل بالتأكيد"}, boxes.Texts)
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' Stores > Total sales journal: the first user's branch (uc172 "1", the upgrade step's "all branches") leaves the
    ' branch box free on "show all".
    <Fact>
    Public Sub TheTotalSalesJournalLeavesTheFirstUsersBranchFree()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem55")
                Dim j = Application.OpenForms.OfType(Of Form165)().Single()
                Assert.True(j.ComboBox3.Enabled)
                Assert.Equal("عرض الكل", j.ComboBox3.Text)
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' Invoices > Sales invoice with no currency chosen (File options' base currency bas42 and the invoice options'
    ' currency bas61 empty): the new invoice's currency is the base one and its rate 1, which the line prices divide by.
    <Fact>
    Public Sub ANewSalesInvoiceWithNoCurrencyChosenHasTheRateOne()
        Dim f = program.MainForm()
        AStore()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim was = {bas42, bas61}
        bas42 = "" : bas61 = ""
        Using New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0402")
                Dim inv = Application.OpenForms.OfType(Of Form263)().Last()
                Assert.Equal("", inv.ComboBox3.Text)
                Assert.Equal("1", inv.TextBox1.Text)
            Finally
                bas42 = was(0) : bas61 = was(1)
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub
End Class
