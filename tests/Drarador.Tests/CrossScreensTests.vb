Imports System.Data.SqlClient
Imports System.Reflection

' Faults that cross screens, on the company made through File > New database: the log-in list, the settings
' a new company leaves empty, Module5's loop variable shared by Form241's edit, the clean-ups of unset accounts,
' and the cash box of a cash purchase return.
<Collection("program")>
Public Class CrossScreensTests
    Implements IDisposable
    Private ReadOnly program As ProgramFixture
    Private ReadOnly boxes As New MessageBoxes With {.Reply = DialogResult.OK}
    Private ReadOnly before As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Closes the screens the test opened and takes the user's saved settings again (the accounts linked by hand).
    Public Sub Dispose() Implements IDisposable.Dispose
        ProgramFixture.CloseOpened(before.Concat(Application.OpenForms.OfType(Of Form1)()))
        Using options As New Form72
            options.Lod_vale1(user_name)
        End Using
        boxes.Dispose()
    End Sub

    ' 1. The log-in list (Form1's ComboBox10, users with uc171 "5") offers the new company's first user again after
    ' the upgrade steps (tahdith163 gives every user "1").
    <Fact>
    Public Sub TheNewCompanysFirstUserIsListedAtLogIn()
        Dim f = program.MainForm()
        ProgramFixture.ClickMenu(f, "ButtonItem0101")
        ProgramFixture.LogIn(f, ProgramFixture.User, ProgramFixture.Password)
        Assert.Contains(ProgramFixture.User, f.ComboBox10.Items.Cast(Of Object)().Select(Function(x) CStr(x)))
    End Sub

    ' 2. With the settings a new company has, the purchase return prints (bas66) and a quotation saves (bas334),
    ' with no conversion message (the tests' folder has no wph.jpg, of which the print tells).
    <Fact>
    Public Sub AReturnPrintsAndAQuotationSaves()
        Dim r = SavedReturn()
        ' The report wizard (Form69, from the main window's picture) makes the report headers the print reads.
        Opened("Form69", Sub() Raise(program.MainForm().PictureBox3, "OnDoubleClick", EventArgs.Empty)).Close()
        boxes.Texts.Clear()
        Using New PrintDialogs
            Opened("Form76", Sub() r.ToolStripButton4.PerformClick())
        End Using
        Dim q = Opened("Form167", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem54"))
        Dim quotes = Rows("select * from billt1").Count
        Dim line = CType(q, Form167).DataGridView1.Rows(0)
        line.Cells("Column1").Value = "C33A" : line.Cells("Column2").Value = "C33 قلم" : line.Cells("Column3").Value = "1"
        line.Cells("Column7").Value = "5" : line.Cells("Column9").Value = "5"
        CType(q, Form167).ToolStripButton2.PerformClick()
        Application.DoEvents()
        Assert.True(Rows("select * from billt1").Count = quotes + 1, String.Join(" | ", boxes.Texts))
        Assert.DoesNotContain(boxes.Texts, Function(t) t.Contains("Conversion"))
    End Sub

    ' 3. A purchase return edited keeps both its lines (the line loop no longer runs on Module5's i, which update_mat
    ' moves), with no message.
    <Fact>
    Public Sub AnEditedPurchaseReturnKeepsBothLines()
        Dim r = SavedReturn()
        Edit(r.DataGridView1, "Column3", "3", 0)
        boxes.Texts.Clear()
        r.ToolStripButton2.PerformClick()
        Application.DoEvents()
        Dim lines = Rows("select * from bill4 where bnumber = @p0", Modify_num(r.ToolStripTextBox1.Text))
        Assert.True(lines.Count = 2 AndAlso boxes.Texts.Count = 0, lines.Count & ": " & String.Join(" | ", boxes.Texts))
    End Sub

    ' 4. A point-of-sale bill (Form67) saved with no VAT account is deleted with its question and notice only (the
    ' clean-up no longer deletes from the empty VAT account's table).
    <Fact>
    Public Sub APointOfSaleBillDeletedWithNoVatAccountShowsNoMessage()
        Dim f = Company()
        Dim acc = Accounts(f, "3303:C33 صندوق:ميزانية:8", "3304:C33 مبيعات:متاجرة:6", "3307:C33 خصم:متاجرة:6")
        bas652 = "67" : bas162 = acc(0) : bas163 = acc(1) : bas183 = acc(2) : reselbox = "الرئيسي"
        Dim pos = CType(Opened("Form67", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0401")), Form67)
        pos.TextBox1.Text = "C33A"
        Raise(pos.TextBox1, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        pos.TextBox5.Text = "10"
        Raise(pos.TextBox5, "OnLeave", EventArgs.Empty)
        Using New PrintDialogs
            Raise(pos.Label34, "OnClick", EventArgs.Empty)
        End Using
        Dim saved = Rows("select * from bill2 where bill31 = '1' order by serial")
        Assert.True(saved.Count > 0, "not saved: " & String.Join(" | ", boxes.Texts))
        Dim number = CStr(saved.Last()("bnumber"))
        boxes.Texts.Clear()
        Raise(pos.Label36, "OnClick", EventArgs.Empty)
        Assert.True(Rows("select * from bill2 where bnumber = @p0", number).Count = 0 AndAlso boxes.Texts.Count = 2, String.Join(" | ", boxes.Texts))
    End Sub

    ' 5. A cash purchase return to a supplier debits the cash box in the box's own ledger, as the journal does.
    <Fact>
    Public Sub ACashPurchaseReturnToASupplierDebitsTheCashBox()
        Dim r = SavedReturn("نقدي")
        Dim box = Modify_table(Modify_table(Modify_table(r.ComboBox4.Text)))
        Dim entries = Rows("select * from " & box & " where bkind = 'مرتجع شراء نقدي' and bnumber = @p0", r.ToolStripTextBox1.Text)
        Assert.True(entries.Count = 1 AndAlso Val(entries(0)("debt")) > 0 AndAlso Val(entries(0)("credit")) = 0,
                    String.Join(" | ", entries.Select(Function(x) x("debt") & "/" & x("credit"))) & " | " & String.Join(" | ", boxes.Texts))
    End Sub

    ' A purchase return (Form241) of two items saved (on credit unless told) to a supplier and brought back by its
    ' number.
    Private Function SavedReturn(Optional kind As String = "آجل") As Form241
        Dim f = Company()
        Dim acc = Accounts(f, "3301:C33 مرتجع مشتريات:متاجرة:6", "3302:C33 مورد:ميزانية:7", "3305:C33 نقل:متاجرة:6", "3306:C33 الصندوق:ميزانية:6")
        m_rebuy = acc(0) : m_tran_rb = acc(2) : repaybox = acc(3)
        Dim r = CType(Opened("Form241", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0406")), Form241)
        r.TextBox2.Text = acc(1)
        Raise(r.TextBox2, "OnLeave", EventArgs.Empty)
        r.ComboBox1.Text = kind
        For Each l In {"0|C33A|2", "1|C33B|1"}
            Dim v = l.Split("|"c)
            Edit(r.DataGridView1, "Column1", v(1), CInt(v(0)))
            Edit(r.DataGridView1, "Column3", v(2), CInt(v(0)))
        Next
        r.ToolStripButton2.PerformClick()
        r.ToolStripTextBox1.Text = CStr(Val(Rows("select * from bill4 order by serial").Last()("bnumber")))
        Raise(r.ToolStripTextBox1.Control, "OnLeave", EventArgs.Empty)
        Return r
    End Function

    ' A store (as the items guide saves one) and the items C33A, C33B made in the items directory (Form231).
    Private Function Company() As Form1
        Dim f = program.MainForm()
        If Rows("select * from stores1").Count = 0 Then Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        Dim acc = Accounts(f, "3300:C33 مشتريات:متاجرة:6")
        For Each item In {"C33A|C33 قلم|5", "C33B|C33 مسطرة|3"}
            Dim p = item.Split("|"c)
            If Rows("select * from treetable1 where mnumber = @p0", p(0)).Count = 0 Then
                Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                d.TabControl1.SelectedTab = d.TabPage3
                Application.DoEvents()
                d.ToolStripButton1.PerformClick()
                d.TextBox19.Text = p(0) : d.TextBox18.Text = p(1) : d.TextBox6.Text = p(2) : d.ComboBox7.Text = acc(0)
                d.ToolStripButton2.PerformClick()
                d.Close()
            End If
        Next
        Return f
    End Function

    ' Accounts "number:name:kind:radio" made in the chart of accounts (Form113) unless made; radio 7 gives a main
    ' (customer or supplier) account, 8 a cash account. Their full names (acom).
    Private Function Accounts(f As Form1, ParamArray made As String()) As String()
        For Each a In made
            Dim p = a.Split(":"c)
            If Rows("select * from treetable where anumber = @p0", p(0)).Count = 0 Then
                Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                t.ToolStripButton1.PerformClick()
                t.TextBox1.Text = p(0) : t.TextBox2.Text = p(1) : t.ComboBox1.Text = p(2)
                CType(t.Controls.Find("RadioButton" & p(3), True).Single(), RadioButton).Checked = True
                t.ToolStripButton2.PerformClick()
                t.Close()
            End If
        Next
        Return made.Select(Function(a) CStr(Rows("select * from treetable where anumber = @p0", a.Split(":"c)(0)).Single()("acom"))).ToArray()
    End Function

    Private Shared Function Rows(sql As String, Optional value As String = "") As List(Of DataRow)
        Dim da As New SqlDataAdapter(sql, CSUD)
        da.SelectCommand.Parameters.AddWithValue("@p0", value)
        Dim ds As New DataSet
        da.Fill(ds)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function

    Private Shared Function Opened(screen As String, action As Action) As Form
        Dim was = Application.OpenForms.Cast(Of Form)().ToList()
        action()
        Application.DoEvents()
        Dim found = Application.OpenForms.Cast(Of Form)().Except(was).Where(Function(x) x.GetType().Name = screen).ToList()
        Assert.True(found.Count = 1, screen & " did not open")
        Return found(0)
    End Function

    ' Types the text into the cell of the grid's row, as a user does.
    Private Shared Sub Edit(g As DataGridView, column As String, text As String, row As Integer)
        g.CurrentCell = g.Rows(row).Cells(column)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        g.EndEdit()
        Application.DoEvents()
    End Sub

    Private Shared Sub Raise(c As Object, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub
End Class
