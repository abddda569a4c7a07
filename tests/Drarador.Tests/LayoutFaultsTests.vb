' Screen layouts and what their controls do. The price levels of the sales invoice (Form103) stand in the
' grid's menu, not in the print button, whose every item prints with the item's text.
<Collection("program")>
Public Class LayoutFaultsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Invoices > sales invoice (Form103, as the invoice options choose it, with their accounts linked to a sales
    ' account): the wholesale price item, as a chosen item's prices name it, puts its price on the line and prints
    ' nothing.
    <Fact>
    Public Sub APriceLevelItemDoesNotPrint()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            If Count("select * from stores1") = 0 Then Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
            If Count("select * from treetable where anumber = '3903'") = 0 Then
                ProgramFixture.ClickMenu(f, "ButtonItem0201")
                Dim a = Application.OpenForms.OfType(Of Form113)().Single()
                a.ToolStripButton1.PerformClick()
                a.TextBox1.Text = "3903" : a.TextBox2.Text = "B39 مبيعات" : a.ComboBox1.Text = "متاجرة"
                a.ToolStripButton2.PerformClick()
                a.Close()
            End If
            Dim acc = Text("select acom from treetable where anumber = '3903'")
            Dim was = {bas750, bas653, bas785, m_sel, m_sdis_s, m_tran_s, d_payment, selbox, bas656, bas410, bas411, bas412, bas413, bas334, bas338, bas38}
            bas750 = "0" : bas653 = "1" : bas785 = "0" : m_sel = acc : m_sdis_s = acc : m_tran_s = acc : d_payment = acc : selbox = acc
            bas656 = acc : bas410 = acc : bas411 = acc : bas412 = acc : bas413 = acc : bas334 = "0" : bas338 = "0" : bas38 = acc
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0402")
                Dim inv = Application.OpenForms.OfType(Of Form103)().Single()
                Assert.True(inv.DataGridView1.Rows.Count > 0, String.Join(" | ", boxes.Texts))
                inv.DataGridView1.CurrentCell = inv.DataGridView1.Rows(0).Cells("Column7")
                inv.ToolStripMenuItem1.Text = "جملة : 4"
                boxes.Texts.Clear()
                inv.ToolStripMenuItem1.PerformClick()
                Application.DoEvents()
                Assert.Equal(4.0, CDbl(inv.DataGridView1.Rows(0).Cells("Column7").Value))
                Assert.True(boxes.Texts.Count = 0, String.Join(" | ", boxes.Texts))
            Finally
                bas750 = was(0) : bas653 = was(1) : bas785 = was(2) : m_sel = was(3) : m_sdis_s = was(4) : m_tran_s = was(5)
                d_payment = was(6) : selbox = was(7) : bas656 = was(8) : bas410 = was(9) : bas411 = was(10) : bas412 = was(11)
                bas413 = was(12) : bas334 = was(13) : bas338 = was(14) : bas38 = was(15)
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' Instalments > instalment receipt (Form90): a new receipt records the logged-in user (Label78, bname of the
    ' save), not the label's layout caption.
    <Fact>
    Public Sub AnInstalmentReceiptRecordsItsUser()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            If Count("select * from treetable where anumber = '4401'") = 0 Then
                ProgramFixture.ClickMenu(f, "ButtonItem0201")
                Dim a = Application.OpenForms.OfType(Of Form113)().Single()
                a.ToolStripButton1.PerformClick()
                a.TextBox1.Text = "4401" : a.TextBox2.Text = "B44 صندوق" : a.ComboBox1.SelectedIndex = 0
                a.ToolStripButton2.PerformClick()
                a.Close()
            End If
            Dim was = get_box
            get_box = Text("select acom from treetable where anumber = '4401'")
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem4002")
                Dim v = Application.OpenForms.OfType(Of Form90)().Single()
                Assert.Equal(user_name, v.Label78.Text)
            Finally
                get_box = was
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    Private Shared Function Count(sql As String) As Integer
        Dim ds As New DataSet
        Call New SqlClient.SqlDataAdapter(sql, CSUD).Fill(ds)
        Return ds.Tables(0).Rows.Count
    End Function

    Private Shared Function Text(sql As String) As String
        Dim ds As New DataSet
        Call New SqlClient.SqlDataAdapter(sql, CSUD).Fill(ds)
        Return CStr(ds.Tables(0).Rows(0)(0))
    End Function

    ' Print templates (Form30, shown as ButtonItem1702 shows it; its menu is hidden), a new invoice template: the
    ' second of a section's three choices (Button605, Button606, Button607) is saved with it (taa732 = 2).
    <Fact>
    Public Sub APrintTemplateKeepsItsSecondChoice()
        Assert.Equal("2", SavedTemplate("C74 second", Sub(t) Click(t.Button606), "taa732"))
    End Sub

    ' Print templates (Form30): the underline button of a section (Button535) turns it on, and the
    ' new template is saved underlined (taa599 = 1).
    <Fact>
    Public Sub APrintTemplateKeepsItsUnderline()
        Assert.Equal("1", SavedTemplate("C74 underline", Sub(t) Click(t.Button535), "taa599"))
    End Sub

    ' Settings > print templates (Form30), voucher templates: a template saved with the third later field shown
    ' (CheckBox51) does not pass it on to the next new template (taa198 = 0).
    <Fact>
    Public Sub ANewVoucherTemplateStartsWithItsFieldsHidden()
        Assert.Equal("0", InTemplates(Function(t)
                                          t.ToolStripButton13.PerformClick()
                                          t.ComboBox3.Text = "B74 shown" : t.ComboBox4.SelectedIndex = 0 : t.CheckBox51.Checked = True
                                          t.ToolStripButton14.PerformClick()
                                          t.ComboBox3.Text = "B74 next" : t.ComboBox4.SelectedIndex = 0
                                          t.ToolStripButton14.PerformClick()
                                          Return Text("select taa198 from drarador014 where taa02 = 'سند' and taa04 = 'B74 next'")
                                      End Function))
    End Sub

    ' Settings > print templates (Form30): a voucher template number with no saved template shows the default
    ' layout, not what the template shown before had (amount in words at 55, CheckBox51 on).
    <Fact>
    Public Sub AMissingVoucherTemplateShowsTheDefaults()
        Assert.Equal("30 False", InTemplates(Function(t)
                                                 t.ToolStripButton13.PerformClick()
                                                 Dim n = CInt(t.ToolStripTextBox2.Text)
                                                 t.ComboBox3.Text = "B74 loaded" : t.ComboBox4.SelectedIndex = 0
                                                 t.TextBox123.Text = "55" : t.CheckBox51.Checked = True
                                                 t.ToolStripButton14.PerformClick()
                                                 t.lode_t(n)
                                                 t.lode_t(n + 1000)
                                                 Return t.TextBox123.Text & " " & t.CheckBox51.Checked
                                             End Function))
    End Sub

    ' Settings > print templates (Form30), invoice templates: New clears a section's underline button (Button579)
    ' as it clears its flag.
    <Fact>
    Public Sub ANewInvoiceTemplateClearsTheUnderline()
        Assert.Equal(Drawing.Color.Transparent, InTemplates(Function(t)
                                                                t.TabControl1.SelectedTab = t.TabItem5
                                                                t.Button579.PerformClick()
                                                                t.ToolStripButton1.PerformClick()
                                                                Return t.Button579.BackColor
                                                            End Function))
    End Sub

    ' Settings > print templates (Form30): a field set bold and italic (Button105, Button104) keeps both when its
    ' font dialog (Button106) is accepted unchanged.
    <Fact>
    Public Sub AFontAcceptedUnchangedKeepsItsStyles()
        Assert.Equal("Gold Gold", InTemplates(Function(t)
                                                  t.Button105.PerformClick() : t.Button104.PerformClick()
                                                  Using ok As New Timer With {.Interval = 50}
                                                      AddHandler ok.Tick, Sub()
                                                                              For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "DialogForm").ToList()
                                                                                  d.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                                                              Next
                                                                          End Sub
                                                      ok.Start()
                                                      t.Button106.PerformClick()
                                                  End Using
                                                  Return t.Button105.BackColor.Name & " " & t.Button104.BackColor.Name
                                              End Function))
    End Sub

    Private Function SavedTemplate(name As String, choose As Action(Of Form30), column As String) As String
        Return InTemplates(Function(t)
                               t.ComboBox1.Text = name : t.ComboBox2.SelectedIndex = 0
                               choose(t)
                               t.ToolStripButton2.PerformClick()
                               Return Text("select " & column & " from drarador014 where taa02 = 'فاتورة' and taa04 = '" & name & "'")
                           End Function)
    End Function

    Private Function InTemplates(Of R)(steps As Func(Of Form30, R)) As R
        program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                Dim t As New Form30 ' as ButtonItem1702 opens it; its menu (ButtonItem17) is hidden
                t.Show()
                Application.DoEvents()
                Return steps(t)
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Function

    ' A click on a button of a tab page not shown (PerformClick clicks only a button that can be selected).
    Private Shared Sub Click(b As Button)
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(b, {EventArgs.Empty})
    End Sub
End Class
