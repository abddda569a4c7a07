' Report jobs through the program's own screens: the print button stages the rows the screen computed (caltevik)
' and opens the report preview (Form76), whose viewer shows the staged rows.
<Collection("program")>
Public Class ReportTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Invoices > sales invoice: a line of an item entered and saved, the invoice brought back by its number and printed;
    ' the preview shows the staged line (item, quantity). The accounts, the invoice accounts of the settings screen
    ' (Form72, saved) and the item card (Form62) are made first, as a user does.
    <Fact>
    Public Sub SalesInvoicePrintShowsTheInvoiceLine()
        Dim f = program.MainForm()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}, dialogs As New PrintDialogs
            ReportWizard(f)
            For Each a In {"1001|مبيعات|متاجرة", "1003|الحسم الممنوح|أرباح وخسائر", "1006|مصاريف نقل المبيعات|أرباح وخسائر",
                           "131|الصندوق|ميزانية", "132|العملاء|ميزانية", "1007|بضاعة أول مدة|متاجرة"}
                Dim p = a.Split("|"c)
                NewAccount(f, p(0), p(1), p(2))
            Next
            Dim settings = Open("Form72", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1302"))
            For Each a In {"TextBox11|مبيعات  -1001", "TextBox12|الحسم الممنوح  -1003", "TextBox15|مصاريف نقل المبيعات  -1006",
                           "TextBox16|الصندوق  -131", "TextBox17|العملاء  -132", "TextBox36|بضاعة أول مدة  -1007"}
                Dim p = a.Split("|"c)
                Dim box = Ctl(Of TextBox)(settings, p(0))
                box.Text = p(1)
                box.GetType().GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
            Next
            ' Save (Label7) writes the options to the user's settings rows, which the options screen reloads on closing.
            Dim save = Ctl(Of Label)(settings, "Label7")
            save.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(save, {EventArgs.Empty})
            Assert.True(boxes.Texts.Contains("لقد تم حفظ التعديلات الحالية بنجاح"), "not saved: " & String.Join(" // ", boxes.Texts))
            settings.Close()
            Dim card = Open("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202"))
            Ctl(Of TextBox)(card, "TextBox5").Text = "Main"
            Tool(card, "ToolStripButton7").PerformClick()
            Ctl(Of TabControl)(card, "TabControl1").SelectedTab = Ctl(Of TabPage)(card, "TabPage3")
            For Each a In {"TextBox19|P1", "TextBox18|Pen", "TextBox39|1001", "TextBox14|1", "TextBox15|1", "TextBox46|10", "TextBox28|1"}
                Dim p = a.Split("|"c)
                Ctl(Of TextBox)(card, p(0)).Text = p(1)
            Next
            Ctl(Of RadioButton)(card, "RadioButton1").Checked = True
            Ctl(Of ComboBox)(card, "ComboBox1").Text = "قطعة"
            Ctl(Of ComboBox)(card, "ComboBox7").SelectedIndex = 0
            Tool(card, "ToolStripButton7").PerformClick()
            card.Close()
            boxes.Texts.Clear()
            Dim invoice = Open("Form263", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0402"))
            Assert.True(Not invoice.IsDisposed, "the invoice closed: " & String.Join(" // ", boxes.Texts))
            Try
                Edit(invoice, "Column1", "P1")
                Edit(invoice, "Column3", "2")
                ProgramFixture.SaveSaleWithoutStock(invoice)
                ' The number the line was saved under: other tests' invoices in the shared company may come first.
                Dim saved As New DataTable
                Call New SqlClient.SqlDataAdapter("select bnumber from bill2 where material = 'Pen  -P1' order by serial desc", CSUD).Fill(saved)
                Tool(invoice, "ToolStripTextBox1").Text = CStr(Val(saved.Rows(0)(0)))
                Dim preview = Open("Form76", Sub() Tool(invoice, "ToolStripButton14").PerformClick())
                Try
                    Assert.True(preview IsNot Nothing, "no preview: " & String.Join(" // ", boxes.Texts))
                    Dim shown = ShownRows(preview)
                    Assert.Contains("Pen|P1|", shown)
                    Assert.Contains("|2|", shown)
                Finally
                    If preview IsNot Nothing Then preview.Close()
                End Try
            Finally
                invoice.Close()
            End Try
        End Using
    End Sub

    ' Account reports > account balances: a new account typed, all balances (zero ones too) shown, Print opens the preview.
    <Fact>
    Public Sub AccountBalancesPrintShowsTheAccountRow()
        Dim f = program.MainForm()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}, dialogs As New PrintDialogs
            ReportWizard(f)
            NewAccount(f, "141", "البنك", "ميزانية")
            Dim report = Open("Form180", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0705"))
            Try
                Ctl(Of TextBox)(report, "TextBox1").Text = "البنك  -141"
                Ctl(Of RadioButton)(report, "RadioButton3").Checked = True
                Ctl(Of CheckBox)(report, "CheckBox1").Checked = True
                Tool(report, "ToolStripButton1").PerformClick()
                Dim grid = Ctl(Of DataGridView)(report, "DataGridView1")
                Assert.True(grid.Rows.Count > 1, "no balance rows: " & String.Join(" // ", boxes.Texts))
                Dim preview = Open("Form76", Sub() Tool(report, "ToolStripButton2").PerformClick())
                Try
                    Assert.True(preview IsNot Nothing, "no preview: " & String.Join(" // ", boxes.Texts))
                    Assert.Contains("141", ShownRows(preview))
                Finally
                    If preview IsNot Nothing Then preview.Close()
                End Try
            Finally
                report.Close()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Opens (double-click on the main window's picture) and closes the report wizard, which makes the report headers' table (hamzatt) and its rows
    ''' the first time; a new company has none, and every print reads its header from it.
    ''' </summary>
    Private Shared Sub ReportWizard(f As Form)
        Dim picture = f.Controls.Find("PictureBox3", True).Single()
        Assert.True(picture.Visible, "PictureBox3 is hidden")
        Open("Form69", Sub() picture.GetType().GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(picture, {EventArgs.Empty})).Close()
    End Sub

    ''' <summary>Makes an account through the chart of accounts (Form113) as a user does.</summary>
    Private Shared Sub NewAccount(f As Form, number As String, name As String, kind As String)
        Dim tree = Open("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201"))
        Try
            Ctl(Of TextBox)(tree, "TextBox1").Text = number
            Ctl(Of TextBox)(tree, "TextBox2").Text = name
            Ctl(Of ComboBox)(tree, "ComboBox1").Text = kind
            Ctl(Of RadioButton)(tree, "RadioButton6").Checked = True
            Tool(tree, "ToolStripButton2").PerformClick()
        Finally
            tree.Close()
        End Try
    End Sub

    ''' <summary>The cells of the rows the preview's viewer shows, one text a row.</summary>
    Private Shared Function ShownRows(preview As Form) As String
        Dim grids = AllControls(preview).OfType(Of DataGridView)()
        For i = 1 To 40
            Application.DoEvents()
            If grids.Any(Function(g) g.Rows.Count > 0) Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Return String.Join(vbLf, grids.SelectMany(Function(g) g.Rows.Cast(Of DataGridViewRow)()).Select(
            Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value & "")))))
    End Function

    ''' <summary>The form of that class the action opens (Nothing if none); other forms it opens are closed.</summary>
    Private Shared Function Open(name As String, action As Action) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        action()
        Application.DoEvents()
        Dim opened = Application.OpenForms.Cast(Of Form)().Except(before).ToList()
        For Each other In opened.Where(Function(x) x.GetType().Name <> name)
            other.Close()
        Next
        Return opened.SingleOrDefault(Function(x) x.GetType().Name = name)
    End Function

    ''' <summary>The tool-strip item of that name on the form.</summary>
    Private Shared Function Tool(f As Form, name As String) As ToolStripItem
        Return AllControls(f).OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).Single(Function(i) i.Name = name)
    End Function

    ''' <summary>Types the text into the cell of the invoice grid's first row, as a user does.</summary>
    Private Shared Sub Edit(f As Form, column As String, text As String)
        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
        g.CurrentCell = g.Rows(0).Cells(column)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        g.EndEdit()
        Application.DoEvents()
    End Sub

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
