Imports System.Data.SqlClient
Imports System.Reflection

' Screen layouts: their designers call InitializeComponent (Form57, Form168),
' put the grid columns where the code reads them (Form120, Form103, Form251, Form115), join the handlers to their
' controls (Form39) and check the day book's start option (Form116). Each job is driven from Form1's menus.
<Collection("program")>
Public Class LayoutTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' File > Open database file (Form57) lists the company files, and a file picked shows its name and company.
    <Fact>
    Public Sub TheImportScreenListsTheCompanyFiles()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim import = CType(Opened("Form57", Sub() ProgramFixture.ClickMenu(f, "ButtonItem125")), Form57)
                        Dim row = import.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = ProgramFixture.Company)
                        row.Selected = True
                        Application.DoEvents()
                        Assert.Equal(ProgramFixture.Company, import.Label8.Text)
                        Assert.Equal("Test Company", import.Label9.Text)
                    End Sub)
    End Sub

    ' File > Open database file (Form57), import invoices (RadioButton27) taken from the company itself: each line keeps
    ' its taa21 (it took taa11's value).
    <Fact>
    Public Sub ImportedImportInvoicesKeepTheirColumns()
        Dim f = program.MainForm()
        AddRow("drarador006", "taa01=B76 import", "taa11=B76 eleven", "taa21=B76 twenty-one")
        Assert.Equal(2, ImportFromItself(f, Sub(import) import.RadioButton27.Checked = True).Count)
        Assert.Equal({"B76 twenty-one"}, Rows("select * from drarador006 where taa01 = 'B76 import'").Select(Function(r) CStr(r("taa21"))).ToArray())
    End Sub

    ' Manufacturing invoices (RadioButton32) of a date range that holds none leave the company's own (bill9) in place.
    <Fact>
    Public Sub AnEmptyImportOfManufacturingInvoicesKeepsTheOldOnes()
        Dim f = program.MainForm()
        AddRow("bill9", "bill901=B76 made", "bill908=" & Format(Today, "yyyy/MM/dd"))
        Dim texts = ImportFromItself(f, Sub(import)
                                            import.RadioButton32.Checked = True
                                            import.RadioButton19.Checked = True
                                            import.DateTimePicker1.Value = New Date(1990, 1, 1)
                                            import.DateTimePicker2.Value = New Date(1990, 1, 2)
                                        End Sub)
        Assert.Equal(2, texts.Count)
        Assert.Single(Rows("select * from bill9 where bill901 = 'B76 made'"))
    End Sub

    ' Help > support (Form152) > support report (Form168): a new report with a technician (an employee of the service
    ' technician kind) is saved to drarador34.
    <Fact>
    Public Sub ASupportReportIsSaved()
        Dim f = program.MainForm()
        Const tech = "B22 فني الدعم"
        WithScreens(Sub(boxes)
                        If Rows("select * from employee where nan = N'" & tech & "'").Count = 0 Then AddTechnician(tech)
                        Dim before = Rows("select * from drarador34").Count
                        Dim board = CType(Opened("Form152", Sub() ProgramFixture.ClickMenu(f, "ButtonItem117")), Form152)
                        Dim report = CType(Opened("Form168", Sub() board.BubbleButton4.PerformClick()), Form168)
                        report.ToolStripButton1.PerformClick()
                        report.ComboBox3.SelectedItem = tech
                        report.TextBox1.Text = "B22 caller"
                        ' An open report, so that the closed reports other tests list do not take it.
                        report.ComboBox1.SelectedItem = "تقرير مفتوح عميل"
                        boxes.Texts.Clear()
                        report.ToolStripButton2.PerformClick()
                        Application.DoEvents()
                        Assert.True(boxes.Texts.Contains("تم اضافة البطاقة بنجاح"), String.Join(" | ", boxes.Texts))
                        Assert.Equal(before + 1, Rows("select * from drarador34").Count)
                    End Sub)
    End Sub

    ' The support report's customer address (Label15, which a loaded report takes from taa11) is what taa11 stores
    ' (it stored the "caller" caption of Label1).
    <Fact>
    Public Sub ASupportReportStoresTheCustomersAddress()
        Dim f = program.MainForm()
        Const tech = "B22 فني الدعم"
        WithScreens(Sub(boxes)
                        If Rows("select * from employee where nan = N'" & tech & "'").Count = 0 Then AddTechnician(tech)
                        Dim board = CType(Opened("Form152", Sub() ProgramFixture.ClickMenu(f, "ButtonItem117")), Form152)
                        Dim report = CType(Opened("Form168", Sub() board.BubbleButton4.PerformClick()), Form168)
                        report.ToolStripButton1.PerformClick()
                        report.ComboBox3.SelectedItem = tech
                        report.TextBox1.Text = "B22 address caller"
                        report.Label15.Text = "B22 address street"
                        report.ComboBox1.SelectedItem = "تقرير مفتوح عميل"
                        report.ToolStripButton2.PerformClick()
                        Application.DoEvents()
                        Assert.Equal({"B22 address street"}, Rows("select * from drarador34 where taa05 = 'B22 address caller'").Select(Function(r) CStr(r("taa11"))).ToArray())
                    End Sub)
    End Sub

    ' Vouchers > journal entry (Form120): an account typed by its number is looked up (name, account) and the saved
    ' voucher comes back (last voucher) with each line in its columns.
    <Fact>
    Public Sub AJournalVoucherTakesAccountsByNumberAndComesBackInItsColumns()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        For Each a In {"2201:B22 صندوق", "2202:B22 رأس المال"}
                            If Rows("select * from treetable where anumber = '" & a.Split(":"c)(0) & "'").Count = 0 Then
                                Dim tree = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                                tree.ToolStripButton1.PerformClick()
                                tree.TextBox1.Text = a.Split(":"c)(0) : tree.TextBox2.Text = a.Split(":"c)(1) : tree.ComboBox1.Text = "ميزانية"
                                tree.RadioButton6.Checked = True
                                tree.ToolStripButton2.PerformClick()
                                tree.Close()
                            End If
                        Next
                        ' The voucher options saved once (a new company's user has them empty).
                        Dim options = CType(Opened("Form109", Sub() ProgramFixture.ClickMenu(f, "ButtonItem76")), Form109)
                        options.ListBox1.SelectedItem = ProgramFixture.User
                        options.ToolStripButton2.PerformClick()
                        options.Close()
                        Dim voucher = CType(Opened("Form120", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0301")), Form120)
                        Edit(voucher.DataGridView1, 0, "Column8", "2201")
                        Edit(voucher.DataGridView1, 0, "Column2", "75")
                        Edit(voucher.DataGridView1, 1, "Column8", "2202")
                        Edit(voucher.DataGridView1, 1, "Column1", "75")
                        Assert.Equal("B22 صندوق", CStr(voucher.DataGridView1.Rows(0).Cells("Column7").Value))
                        Assert.Equal("B22 رأس المال  -2202", CStr(voucher.DataGridView1.Rows(1).Cells("Column13").Value))
                        voucher.TextBox1.Text = "B22 قيد"
                        boxes.Texts.Clear()
                        voucher.ToolStripButton2.PerformClick()
                        Application.DoEvents()
                        Assert.Equal(2, Rows("select * from bond1 where bnote = N'B22 قيد'").Count)
                        voucher.ToolStripButton9.PerformClick()
                        Application.DoEvents()
                        Dim line = voucher.DataGridView1.Rows(0)
                        Assert.Equal("2201", CStr(line.Cells("Column8").Value))
                        Assert.Equal("B22 صندوق", CStr(line.Cells("Column7").Value))
                        Assert.Equal("B22 صندوق  -2201", CStr(line.Cells("Column13").Value))
                        Assert.Equal(75, Val(line.Cells("Column2").Value))
                    End Sub)
    End Sub

    ' Invoices > sales invoice (Form103 or Form251 as the invoice options choose) and purchase invoice (Form115): an
    ' item code typed in the code column fills the line's name.
    <Theory>
    <InlineData("ButtonItem0402", "0", "Form103")>
    <InlineData("ButtonItem0402", "1", "Form251")>
    <InlineData("ButtonItem0405", "0", "Form115")>
    Public Sub AnItemCodeTypedFillsItsLine(item As String, b785 As String, screen As String)
        Dim f = Company()
        Dim was = {bas750, bas653, bas785}
        bas750 = "0" : bas653 = "1" : bas785 = b785
        Try
            WithAccounts(Sub() WithScreens(Sub(boxes)
                                               Dim inv = Opened(screen, Sub() ProgramFixture.ClickMenu(f, item))
                                               Dim grid = CType(inv.GetType().GetProperty("DataGridView1", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(inv), DataGridView)
                                               Assert.True(grid.Rows.Count > 0, String.Join(" | ", boxes.Texts))
                                               Edit(grid, 0, "Column1", "2211")
                                               Assert.True("B22 قلم" = CStr(grid.Rows(0).Cells("Column2").Value), String.Join(" | ", boxes.Texts) & " / " & String.Join(" | ", grid.Rows(0).Cells.Cast(Of DataGridViewCell)().Select(Function(c) grid.Columns(c.ColumnIndex).Name & "=" & CStr(c.Value & ""))) & " / " & String.Join(",", Rows("select mnumber, mname, mchek from treetable1").Select(Function(r) String.Join(":", r.ItemArray))))
                                           End Sub))
        Finally
            bas750 = was(0) : bas653 = was(1) : bas785 = was(2)
        End Try
    End Sub

    ' Invoices > quotation (Form167): the item search panel lists the typed item in its columns, and the ticked item
    ' goes into the quotation's line.
    <Fact>
    Public Sub TheQuotationSearchPanelAddsTheTickedItem()
        Dim f = Company()
        WithAccounts(Sub() WithScreens(Sub(boxes)
                                           Dim quote = CType(Opened("Form167", Sub() ProgramFixture.ClickMenu(f, "ButtonItem54")), Form167)
                                           quote.ToolStripMenuItem30.PerformClick()
                                           quote.RadioButton9.Checked = True
                                           quote.TextBox10.Text = "B22 قلم"
                                           Application.DoEvents()
                                           Dim found = quote.DataGridView2.Rows(0)
                                           Assert.True("2211" = CStr(found.Cells("Column54").Value), String.Join(" | ", boxes.Texts))
                                           Assert.Equal("B22 قلم", CStr(found.Cells("Column30").Value))
                                           found.Cells("Column53").Value = True
                                           quote.Button1.PerformClick()
                                           Application.DoEvents()
                                           Assert.Equal("2211", CStr(quote.DataGridView1.Rows(0).Cells("Column1").Value))
                                       End Sub))
    End Sub

    ' Invoices > quotation (Form167): every item ticked in the search panel goes into the quotation's lines, not only
    ' the first two.
    <Fact>
    Public Sub TheQuotationSearchPanelAddsEveryTickedItem()
        Dim f = Company()
        For Each item In {"2212 B22 مسطرة", "2213 B22 ممحاة"}
            If Rows("select * from treetable1 where mnumber = '" & item.Substring(0, 4) & "'").Count = 0 Then
                WithScreens(Sub(boxes)
                                Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                                d.TabControl1.SelectedTab = d.TabPage3
                                Application.DoEvents()
                                d.ToolStripButton1.PerformClick()
                                d.TextBox19.Text = item.Substring(0, 4) : d.TextBox18.Text = item.Substring(5) : d.TextBox6.Text = "2.5"
                                d.ComboBox7.Text = CStr(Rows("select * from treetable where anumber = '2203'").Single()("acom"))
                                d.ToolStripButton2.PerformClick()
                            End Sub)
            End If
        Next
        WithAccounts(Sub() WithScreens(Sub(boxes)
                                           Dim quote = CType(Opened("Form167", Sub() ProgramFixture.ClickMenu(f, "ButtonItem54")), Form167)
                                           quote.ToolStripMenuItem30.PerformClick()
                                           quote.RadioButton9.Checked = True
                                           quote.TextBox10.Text = "B22"
                                           Application.DoEvents()
                                           Dim found = quote.DataGridView2.Rows.Cast(Of DataGridViewRow)().Where(Function(r) CStr(r.Cells("Column54").Value) <> "").ToList()
                                           Assert.True(found.Count >= 3, String.Join(" | ", boxes.Texts))
                                           Dim codes = found.Select(Function(r) CStr(r.Cells("Column54").Value)).ToList()
                                           For Each r In found
                                               r.Cells("Column53").Value = True
                                           Next
                                           quote.Button1.PerformClick()
                                           Application.DoEvents()
                                           Dim lines = quote.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Column1").Value)).ToList()
                                           For Each code In codes
                                               Assert.True(lines.Contains(code), code & ": " & String.Join(",", lines) & " / " & String.Join(" | ", boxes.Texts))
                                           Next
                                       End Sub))
    End Sub

    ' Stores > price list (Form43): the items listed are ticked, and Print stages the ticked rows and opens the preview.
    <Fact>
    Public Sub ThePriceListPrintsTheTickedItems()
        Dim f = Company()
        WithScreens(Sub(boxes)
                        Dim picture = f.Controls.Find("PictureBox3", True).Single()
                        Opened("Form69", Sub() picture.GetType().GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(picture, {EventArgs.Empty})).Close()
                        Dim list = CType(Opened("Form43", Sub() ProgramFixture.ClickMenu(f, "ButtonItem85")), Form43)
                        list.RadioButton2.Checked = True
                        list.ToolStripButton1.PerformClick()
                        Dim row = list.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Column54").Value) = "2211")
                        Assert.Equal(True, row.Cells(0).Value)
                        boxes.Texts.Clear()
                        Using New PrintDialogs
                            Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                            list.ToolStripButton2.PerformClick()
                            Application.DoEvents()
                            Assert.True(Application.OpenForms.Cast(Of Form)().Except(before).Any(Function(x) x.GetType().Name = "Form76"), String.Join(" | ", boxes.Texts))
                        End Using
                    End Sub)
    End Sub

    ' Stores > price list (Form43) with the first tier (consumer) unticked and the next two (retail, export) ticked, printed (the
    ' two-tier layout): the staged row holds the retail then the export tier, each with its own price (the retail tier was
    ' staged twice, the export tier after it).
    <Fact>
    Public Sub ThePriceListPrintsTwoTiersOnce()
        Dim f = Company()
        WithScreens(Sub(boxes)
                        Dim list = CType(Opened("Form43", Sub() ProgramFixture.ClickMenu(f, "ButtonItem85")), Form43)
                        list.RadioButton2.Checked = True
                        For i = 0 To 5
                            list.CheckedListBox1.SetItemChecked(i, i = 3 Or i = 4)
                        Next
                        list.ToolStripButton1.PerformClick()
                        Dim row = list.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Column54").Value) = "2211")
                        row.Cells("Column8").Value = 3
                        row.Cells("Column7").Value = 4
                        Using New PrintDialogs
                            list.ToolStripButton2.PerformClick()
                        End Using
                        Dim staged = Rows("select * from caltevik").Single(Function(r) CStr(r("tba5")) = "2211")
                        Assert.Equal({"مفرق", "3", "تصدير", "4"}, {"tba15", "tba16", "tba17", "tba18"}.Select(Function(n) CStr(staged(n))))
                    End Sub)
    End Sub

    ' Stores > price list (Form43): an item's name typed in the item box (TextBox3), none picked from its list, lists
    ' that item alone.
    <Fact>
    Public Sub ThePriceListListsTheItemTypedInTheItemBox()
        Dim f = Company()
        WithScreens(Sub(boxes)
                        Dim list = CType(Opened("Form43", Sub() ProgramFixture.ClickMenu(f, "ButtonItem85")), Form43)
                        list.RadioButton2.Checked = True
                        list.TextBox3.Text = "B22 قلم"
                        list.ToolStripButton1.PerformClick()
                        Dim listed = list.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Column54").Value)).Where(Function(v) v <> "")
                        Assert.Equal({"2211"}, listed.ToArray())
                    End Sub)
    End Sub

    ' Stores > item stocktaking (Form39): the run label runs the count, for all items and stores with no filter.
    <Fact>
    Public Sub TheStockCountRuns()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim count = CType(Opened("Form39", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0601")), Form39)
                        count.Label9.Text = ""
                        count.Label3.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(count.Label3, {EventArgs.Empty})
                        Application.DoEvents()
                        Assert.Equal("عام", count.Label9.Text)
                        Assert.Equal("لجميع المواد وجميع المستودعات", count.Label12.Text)
                    End Sub)
    End Sub

    ' Account reports > journal book (Form116) opens with all entries chosen and shows them with no message; its
    ' right-click reads the branch of the invoice to open from column 17, the branch column the list fills.
    <Fact>
    Public Sub TheDayBookRuns()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim book = CType(Opened("Form116", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0704")), Form116)
                        Assert.True(book.RadioButton3.Checked)
                        book.DateTimePicker1.Value = New Date(Today.Year, 1, 1)
                        book.DateTimePicker2.Value = New Date(Today.Year, 12, 31)
                        boxes.Texts.Clear()
                        book.ToolStripButton1.PerformClick()
                        Application.DoEvents()
                        Assert.True(boxes.Texts.Count = 0, String.Join(" | ", boxes.Texts))
                        Assert.Same(book.Column19, book.DataGridView1.Columns(17))
                    End Sub)
    End Sub

    ' The company as FormEventsBTests makes it (financial year, a store), an account for the invoices' options and an
    ' item (2211, a pen) made in the items directory (Form231).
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
        If Rows("select * from treetable where anumber = '2203'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            a.ToolStripButton1.PerformClick()
                            a.TextBox1.Text = "2203" : a.TextBox2.Text = "B22 مبيعات" : a.ComboBox1.Text = "متاجرة"
                            a.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        If Rows("select * from treetable1 where mnumber = '2211'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            d.ToolStripButton1.PerformClick()
                            d.TextBox19.Text = "2211" : d.TextBox18.Text = "B22 قلم" : d.TextBox6.Text = "2.5"
                            d.ComboBox7.Text = CStr(Rows("select * from treetable where anumber = '2203'").Single()("acom"))
                            d.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Return f
    End Function

    ' Runs the steps with the invoices' accounts (and the sales VAT account the VAT invoices need) linked to the B22
    ' sales account, as the invoice options set them, and as they were again after.
    Private Shared Sub WithAccounts(steps As Action)
        Dim acc = CStr(Rows("select * from treetable where anumber = '2203'").Single()("acom"))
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

    ' One employee of the kind the support report lists as its technicians (agent 2, not stopped); the other columns
    ' empty.
    Private Shared Sub AddTechnician(name As String)
        Dim cols = Columns("employee")
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("insert into employee (" & String.Join(",", cols) & ") values (" & String.Join(",", cols.Select(Function(c) "@" & c)) & ")", cn)
            For Each c In cols
                Dim v = {"enumber=2291", "ename=" & name, "nan=" & name, "agent=2", "chek=0", "taa60=0"}.FirstOrDefault(Function(x) x.StartsWith(c & "="))
                cmd.Parameters.AddWithValue("@" & c, If(v Is Nothing, "", v.Substring(c.Length + 1)))
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' One row of the table: the columns given as "name=value", the others empty.
    Private Shared Sub AddRow(table As String, ParamArray values() As String)
        Dim cols = Columns(table)
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("insert into " & table & " (" & String.Join(",", cols) & ") values (" & String.Join(",", cols.Select(Function(c) "@" & c)) & ")", cn)
            For Each c In cols
                Dim v = values.FirstOrDefault(Function(x) x.StartsWith(c & "="))
                cmd.Parameters.AddWithValue("@" & c, If(v Is Nothing, "", v.Substring(c.Length + 1)))
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' File > Open database file (Form57): the company's own file picked as the source, the option set, ButtonX1 clicked
    ' and its question answered Yes. The texts of the message boxes shown: the question and the import's end when
    ' nothing failed.
    Private Shared Function ImportFromItself(f As Form1, choose As Action(Of Form57)) As List(Of String)
        Dim texts As New List(Of String)
        WithScreens(Sub(boxes)
                        Dim import = CType(Opened("Form57", Sub() ProgramFixture.ClickMenu(f, "ButtonItem125")), Form57)
                        import.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = ProgramFixture.Company).Selected = True
                        Application.DoEvents()
                        choose(import)
                        boxes.Reply = DialogResult.Yes
                        ProgramFixture.Click(import, "ButtonX1")
                        texts.AddRange(boxes.Texts)
                    End Sub)
        Return texts
    End Function

    Private Shared Function Columns(table As String) As List(Of String)
        Dim ds As New DataSet
        Call New SqlDataAdapter("select * from " & table & " where 1 = 0", CSUD).Fill(ds)
        Return ds.Tables(0).Columns.Cast(Of DataColumn)().Where(Function(c) c.ColumnName <> "serial").Select(Function(c) c.ColumnName).ToList()
    End Function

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
