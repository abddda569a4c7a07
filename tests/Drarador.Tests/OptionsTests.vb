Imports System.Reflection

' Control panel > invoice options (Form72): an option ticked and saved is shown ticked when the screen is opened again.
<Collection("program")>
Public Class OptionsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' The item-code option (CheckBox8, bas138, read by the transfer and opening-stock invoices) and the print language
    ' (RadioButton56 English / RadioButton57 Arabic, bas336): ticked, saved (Label7), the screen closed and opened again.
    <Fact>
    Public Sub AnOptionSetInTheInvoiceOptionsIsKept()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                SaveOptions(f, True)
                Dim again = Options(f)
                Assert.True(Ctl(Of CheckBox)(again, "CheckBox8").Checked, "CheckBox8 not shown ticked")
                Assert.True(Ctl(Of RadioButton)(again, "RadioButton56").Checked, "RadioButton56 not shown chosen")
                again.Close()
            Finally
                SaveOptions(f, False)
                ProgramFixture.CloseOpened(before)
            End Try
            Assert.True(boxes.Texts.Contains("لقد تم حفظ التعديلات الحالية بنجاح"), String.Join(" // ", boxes.Texts))
        End Using
    End Sub

    ' A number typed into TextBox109 (bas211), saved (Label7) and the screen opened again is shown again (the load
    ' read the bas212 column into bas211, so the box showed bas212's value and the next save wrote it over bas211).
    <Fact>
    Public Sub TheNumberOfTextBox109IsShownAgain()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim was = Stored("bas211")
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                Dim screen = Options(f)
                Ctl(Of TextBox)(screen, "TextBox109").Text = "47"
                Save(screen)
                screen.Close()
                Dim again = Options(f)
                Assert.Equal("47", Ctl(Of TextBox)(again, "TextBox109").Text)
                again.Close()
            Finally
                Store("bas211", was)
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' An account typed into TextBox216 (bas37) that matches one balance-sheet account, the box left and the options
    ' saved: bas37 takes the account and the purchase invoice's cash box (paybox) keeps its own (the match was
    ' written into paybox, which the save then stored).
    <Fact>
    Public Sub AnAccountTypedIntoTextBox216LeavesThePurchaseCashBox()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim wasBox = Stored("paybox"), was37 = Stored("bas37")
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0201")
                Application.DoEvents()
                Dim tree = Application.OpenForms.Cast(Of Form)().Except(before).Single(Function(x) x.GetType().Name = "Form113")
                Ctl(Of TextBox)(tree, "TextBox1").Text = "9461"
                Ctl(Of TextBox)(tree, "TextBox2").Text = "g4BoxAcc"
                Ctl(Of ComboBox)(tree, "ComboBox1").Text = "ميزانية"
                Ctl(Of RadioButton)(tree, "RadioButton6").Checked = True
                CType(tree, Form113).ToolStripButton2.PerformClick()
                tree.Close()
                Dim screen = Options(f)
                Dim box = Ctl(Of TextBox)(screen, "TextBox216")
                box.Text = "g4BoxAcc"
                box.GetType().GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
                Assert.Equal("g4BoxAcc  -9461", box.Text)
                Save(screen)
                screen.Close()
                Assert.Equal("g4BoxAcc  -9461", Stored("bas37"))
                Assert.Equal(wasBox, Stored("paybox"))
            Finally
                Store("bas37", was37)
                Store("paybox", wasBox)
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' CheckBox159 (bas259) cleared while CheckBox162 (bas257) and CheckBox157 are clear: CheckBox162 is ticked again,
    ' and the saved options and the screen opened again show it ticked (its flag was stored as "0").
    <Fact>
    Public Sub ClearingCheckBox159KeepsCheckBox162Ticked()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim was257 = Stored("bas257"), was259 = Stored("bas259"), was332 = Stored("bas332", "basics1")
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                Dim screen = Options(f)
                Ctl(Of CheckBox)(screen, "CheckBox157").Checked = False
                Ctl(Of CheckBox)(screen, "CheckBox159").Checked = True
                Ctl(Of CheckBox)(screen, "CheckBox162").Checked = False
                Ctl(Of CheckBox)(screen, "CheckBox159").Checked = False
                Assert.True(Ctl(Of CheckBox)(screen, "CheckBox162").Checked, "CheckBox162 not ticked again")
                Save(screen)
                screen.Close()
                Assert.Equal("1", Stored("bas257"))
                Dim again = Options(f)
                Assert.True(Ctl(Of CheckBox)(again, "CheckBox162").Checked, "CheckBox162 not shown ticked")
                Assert.False(Ctl(Of CheckBox)(again, "CheckBox159").Checked, "CheckBox159 shown ticked")
                again.Close()
            Finally
                Store("bas257", was257)
                Store("bas259", was259)
                Store("bas332", was332, "basics1")
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' The item-information panel's "hide" (RadioButton81, bas240, which the sales screen Form167 reads as "0" to hide
    ' Panel4) chosen and saved: bas240 is "0" and the screen opened again shows "hide" chosen (both choices wrote "1").
    <Fact>
    Public Sub HidingTheItemInformationIsKept()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim was = Stored("bas240")
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                Dim screen = Options(f)
                Ctl(Of RadioButton)(screen, "RadioButton81").Checked = True
                Save(screen)
                screen.Close()
                Assert.Equal("0", Stored("bas240"))
                Dim again = Options(f)
                Assert.True(Ctl(Of RadioButton)(again, "RadioButton81").Checked, "RadioButton81 not shown chosen")
                again.Close()
            Finally
                Store("bas240", was)
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' File options (Form10): multiple units (CheckBox4, bas28) changed, then the save left at the empty stock account
    ' and, with an account, at Cancel in the confirmation: the program keeps the setting it had (it took the changed
    ' one in memory while the database kept the old one).
    <Fact>
    Public Sub FileOptionsLeftUnsavedKeepTheSettings()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim was = bas28
        Using boxes As New MessageBoxes With {.Reply = DialogResult.Cancel}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem1301")
                Application.DoEvents()
                Dim screen = Application.OpenForms.OfType(Of Form10)().Single()
                screen.CheckBox4.Checked = (was = 0)
                screen.TextBox3.Text = ""
                screen.ToolStripButton2.PerformClick()
                Assert.Equal(was, bas28)
                screen.TextBox3.Text = "SwStock"
                screen.ToolStripButton2.PerformClick()
                Assert.Contains("هل تريد حفظ التعديلات ؟", boxes.Texts)
                Assert.Equal(was, bas28)
            Finally
                bas28 = was
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ''' <summary>Saves the open invoice options (Label7), with the material-issue credit account the save asks for.</summary>
    Private Shared Sub Save(screen As Form)
        Dim credit = Ctl(Of TextBox)(screen, "TextBox36")
        If credit.Text.Trim = "" Then credit.Text = "بضاعة أول مدة  -1007"
        Dim save = Ctl(Of Label)(screen, "Label7")
        save.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(save, {EventArgs.Empty})
    End Sub

    ''' <summary>The logged-in user's value of that column of basics (or of the given table).</summary>
    Private Shared Function Stored(column As String, Optional table As String = "basics") As String
        Dim ds As New Data.DataSet
        Dim adapter As New Data.SqlClient.SqlDataAdapter("select " & column & " from " & table & " where uname = @u", CSUD)
        adapter.SelectCommand.Parameters.AddWithValue("@u", ProgramFixture.User)
        adapter.Fill(ds)
        Return Convert.ToString(ds.Tables(0).Rows(0)(0))
    End Function

    Private Shared Sub Store(column As String, value As String, Optional table As String = "basics")
        Using cn As New Data.SqlClient.SqlConnection(CSUD), cmd As New Data.SqlClient.SqlCommand("update " & table & " set " & column & " = @v where uname = @u", cn)
            cmd.Parameters.AddWithValue("@v", value)
            cmd.Parameters.AddWithValue("@u", ProgramFixture.User)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Opens the invoice options, sets the two options, saves them (Label7) and closes the screen.</summary>
    Private Shared Sub SaveOptions(f As Form, english As Boolean)
        Dim screen = Options(f)
        Try
            Ctl(Of CheckBox)(screen, "CheckBox8").Checked = english
            Ctl(Of RadioButton)(screen, If(english, "RadioButton56", "RadioButton57")).Checked = True
            ' The save asks for the material-issue credit account first.
            Dim credit = Ctl(Of TextBox)(screen, "TextBox36")
            If credit.Text.Trim = "" Then credit.Text = "بضاعة أول مدة  -1007"
            Dim save = Ctl(Of Label)(screen, "Label7")
            save.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(save, {EventArgs.Empty})
        Finally
            screen.Close()
        End Try
    End Sub

    Private Shared Function Options(f As Form) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        ProgramFixture.ClickMenu(f, "ButtonItem1302")
        Application.DoEvents()
        Return Application.OpenForms.Cast(Of Form)().Except(before).Single(Function(x) x.GetType().Name = "Form72")
    End Function

    Private Shared Function Ctl(Of T As Control)(f As Form, name As String) As T
        Return CType(f.Controls.Find(name, True).Single(), T)
    End Function
End Class
