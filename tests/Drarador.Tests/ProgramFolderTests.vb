Imports System.Data.SqlClient
Imports System.Reflection

' The pictures and sounds the program opens from its own folder (pp1): the item card's blank picture in
' Form104's New, the point of sale's sounds (new.wav when a bill starts, Buzz.wav when an unsaved one is dropped, Cash.wav
' when one is saved).
<Collection("program")>
Public Class ProgramFolderTests
    Implements IDisposable
    Private ReadOnly program As ProgramFixture
    Private ReadOnly boxes As New MessageBoxes With {.Reply = DialogResult.OK}
    Private ReadOnly before As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Closes the screens the test opened; the main window stays (the first test of a run opens it).
    Public Sub Dispose() Implements IDisposable.Dispose
        ProgramFixture.CloseOpened(before.Concat(Application.OpenForms.OfType(Of Form1)()).ToList())
        boxes.Dispose()
    End Sub

    Private Function Open(Of T As Form)(item As String) As T
        ProgramFixture.ClickMenu(program.MainForm(), item)
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Private Shared Function Count(sql As String, value As String) As Integer
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter(sql, CSUD)
        da.SelectCommand.Parameters.AddWithValue("@p0", value)
        da.Fill(ds)
        Return ds.Tables(0).Rows.Count
    End Function

    ' An account added through the chart of accounts (Form113); kind 3 is the closing kind aend 3 (trading).
    Private Function AddAccount(name As String, num As String, kind As Integer, Optional cash As Boolean = False) As String
        Dim f = Open(Of Form113)("ButtonItem0201")
        f.RadioButton8.Checked = cash
        f.TextBox1.Text = num
        f.TextBox2.Text = name
        f.TextBox3.Text = ""
        f.ComboBox1.SelectedIndex = kind - 1
        f.ToolStripButton2.PerformClick()
        f.Close()
        Return name & "  -" & num
    End Function

    ' Directories > Items directory > Tools (ToolStripDropDownButton1) > Item card: New (ToolStripButton3), code, name,
    ' goods account, Save.
    Private Sub AddItemCard(code As String, name As String, goods As String)
        Dim items = Open(Of Form62)("ButtonItem0202")
        Assert.True(items.ToolStripDropDownButton1.Available AndAlso items.ToolStripMenuItem8.Enabled)
        items.ToolStripMenuItem8.PerformClick()
        Application.DoEvents()
        Dim card = Application.OpenForms.OfType(Of Form104)().Last()
        card.ToolStripButton3.PerformClick()
        card.TextBox12.Text = code
        card.TextBox11.Text = name
        card.ComboBox10.SelectedItem = goods
        card.TextBox3.Text = "2.5"
        card.TextBox6.Text = "3"
        card.ToolStripButton2.PerformClick()
        Application.DoEvents()
        card.Close()
        items.Close()
    End Sub

    <Fact>
    Public Sub AnItemCardIsAddedInForm104()
        Dim goods = AddAccount("بضاعة بطاقات ب19", "1619", 3)
        AddItemCard("6001234519011", "عصير ب19", goods)
        Assert.Equal(1, Count("select * from treetable1 where mcom = @p0", "عصير ب19  -6001234519011"))
    End Sub

    ' Invoices > Point of sale with its accounts and layout given (as the invoice options save them): its Load starts a
    ' new bill (new.wav); a line is added by barcode and Label35 drops the unsaved bill for a new one (Buzz.wav); the
    ' new bill is paid and saved by Label34 (Cash.wav): its line in bill2 and the cash box's debit in the journal (daily).
    ' bas16 (CheckBox48 "استخدام نظام الدور" of the invoice options) is read after the save: "0" as the options save it.
    <Fact>
    Public Sub APointOfSaleBillIsStartedDroppedAndSavedWithItsSounds()
        Dim goods = AddAccount("بضاعة نقطة بيع ب19", "1629", 3)
        Dim discount = AddAccount("حسم نقطة بيع ب19", "1639", 3)
        Dim cash = AddAccount("صندوق نقطة بيع ب19", "9619", 1, True)
        AddItemCard("6001234519028", "ماء ب19", goods)
        Dim store = Open(Of Form62)("ButtonItem0202")
        store.TabControl1.SelectedTab = store.TabPage1
        store.ToolStripButton6.PerformClick()
        store.TextBox5.Text = "مستودع ب19"
        store.ToolStripButton7.PerformClick()
        store.Close()
        Dim saved = {bas652, bas548, bas162, bas163, bas183, bas16}
        bas652 = "67" : bas548 = "1" : bas162 = cash : bas163 = goods : bas183 = discount : bas16 = "0"
        Try
            boxes.Texts.Clear()
            Dim f = Open(Of Form67)("ButtonItem0401")
            Assert.True(f.Visible AndAlso Not boxes.Texts.Any(Function(t) t.Contains("Conversion")), String.Join(" // ", boxes.Texts))
            f.TextBox1.Text = "6001234519028"
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.TextBox1, {New KeyPressEventArgs(Chr(13))})
            Application.DoEvents()
            Assert.Equal("ماء ب19", CStr(f.DataGridView1.Item("Column2", 0).Value))
            boxes.Texts.Clear()
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.Label35, {EventArgs.Empty})
            Application.DoEvents()
            Assert.Contains(boxes.Texts, Function(t) t.StartsWith("لم تقم بحفظ الفاتورة الحالية") OrElse t.StartsWith("You have not saved the current invoice"))
            Assert.True(String.IsNullOrEmpty(CStr(f.DataGridView1.Item("Column2", 0).Value)))
            ' The new bill: the item again by barcode, the customer's payment, Label34 saves it (Cash.wav); the print
            ' dialog that follows is cancelled.
            f.TextBox1.Text = "6001234519028"
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.TextBox1, {New KeyPressEventArgs(Chr(13))})
            Application.DoEvents()
            f.TextBox5.Text = f.Label13.Text
            boxes.Texts.Clear()
            Using New PrintDialogs
                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.Label34, {EventArgs.Empty})
            End Using
            Application.DoEvents()
            Assert.True(boxes.Texts.Count = 0, String.Join(" // ", boxes.Texts))
            Assert.Equal(1, Count("select * from bill2 where material = @p0", "ماء ب19  -6001234519028"))
            Assert.Equal(1, Count("select * from daily where acount1 = @p0 and debt = 3", cash))
        Finally
            bas652 = saved(0) : bas548 = saved(1) : bas162 = saved(2) : bas163 = saved(3) : bas183 = saved(4) : bas16 = saved(5)
        End Try
    End Sub
End Class
