' Dates of saved records under Mono: a record's stored date (yyyy/MM/dd) goes back into its date picker, and a date
' range is read from the pickers, through the program's own screens. Mono's DateTimePicker.Text takes only text in
' the picker's own format: a load that failed there stopped at the date and left the fields after it empty.
<Collection("program")>
Public Class DatesTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Real estate > lease contracts (Form5): a contract saved, then brought back (last), shows its start and end dates
    ' and the fields set after them (rent, street, notes).
    <Fact>
    Public Sub SavedRentContractComesBackWithItsDates()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                Dim c = Open("Form5", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0901"))
                For Each a In {"ComboBox1|b27 landlord", "ComboBox2|b27 tenant", "TextBox3|2701", "ComboBox3|b27 flat",
                               "ComboBox4|b27 district", "ComboBox5|b27 street", "TextBox5|12000", "TextBox10|b27 note"}
                    Dim p = a.Split("|"c)
                    Ctl(Of Control)(c, p(0)).Text = p(1)
                Next
                Ctl(Of ComboBox)(c, "ComboBox6").SelectedIndex = 3
                Ctl(Of DateTimePicker)(c, "DateTimePicker1").Value = New Date(2026, 1, 1)
                Ctl(Of DateTimePicker)(c, "DateTimePicker4").Value = New Date(2026, 12, 31)
                Tool(c, "ToolStripButton2").PerformClick()
                Assert.True(boxes.Texts.Contains("تم اضافة العقد بنجاح"), "not saved: " & String.Join(" // ", boxes.Texts))
                Assert.Equal("", Ctl(Of Control)(c, "ComboBox2").Text)
                boxes.Texts.Clear()
                Tool(c, "ToolStripButton9").PerformClick()
                Application.DoEvents()
                Assert.True(boxes.Texts.Count = 0, String.Join(" // ", boxes.Texts))
                Assert.Equal("b27 tenant", Ctl(Of Control)(c, "ComboBox2").Text)
                Assert.Equal(New Date(2026, 1, 1), Ctl(Of DateTimePicker)(c, "DateTimePicker1").Value.Date)
                Assert.Equal(New Date(2026, 12, 31), Ctl(Of DateTimePicker)(c, "DateTimePicker4").Value.Date)
                Assert.Equal("12000", Ctl(Of Control)(c, "TextBox5").Text)
                Assert.Equal("b27 street", Ctl(Of Control)(c, "ComboBox5").Text)
                Assert.Equal("b27 note", Ctl(Of Control)(c, "TextBox10").Text)
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' Real estate > rent receipt voucher (Form127): a receipt saved, then brought back (last), shows its period dates
    ' and the statement and district set after them, and its print is enabled.
    <Fact>
    Public Sub SavedRentReceiptComesBackWithItsPeriod()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                Dim r = Open("Form127", Sub() ProgramFixture.ClickMenu(f, "ButtonItem78"))
                For Each a In {"TextBox8|b27 payer", "TextBox2|1000", "TextBox4|b27 rent of january", "ComboBox5|b27 district"}
                    Dim p = a.Split("|"c)
                    Ctl(Of Control)(r, p(0)).Text = p(1)
                Next
                Ctl(Of CheckBox)(r, "CheckBox1").Checked = True
                Ctl(Of DateTimePicker)(r, "DateTimePicker1").Value = New Date(2026, 1, 1)
                Ctl(Of DateTimePicker)(r, "DateTimePicker3").Value = New Date(2026, 1, 31)
                Tool(r, "ToolStripButton2").PerformClick()
                Assert.True(boxes.Texts.Contains("تم حفظ السند بنجاح"), "not saved: " & String.Join(" // ", boxes.Texts))
                boxes.Texts.Clear()
                Tool(r, "ToolStripButton9").PerformClick()
                Application.DoEvents()
                Assert.True(boxes.Texts.Count = 0, String.Join(" // ", boxes.Texts))
                Assert.Equal("b27 payer", Ctl(Of Control)(r, "TextBox8").Text)
                Assert.Equal(New Date(2026, 1, 1), Ctl(Of DateTimePicker)(r, "DateTimePicker1").Value.Date)
                Assert.Equal(New Date(2026, 1, 31), Ctl(Of DateTimePicker)(r, "DateTimePicker3").Value.Date)
                Assert.Equal("b27 rent of january", Ctl(Of Control)(r, "TextBox4").Text)
                Assert.Equal("b27 district", Ctl(Of Control)(r, "ComboBox5").Text)
                Assert.True(Tool(r, "ToolStripButton4").Enabled, "print stays disabled")
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' Vouchers > receipt voucher (Form8): a receipt of 250 from a customer saved; Account reports > ledger (Form16, the
    ' ledger of a company without the other ledger, aml 0) lists it for a range that holds today and not for last year.
    ' A new company's date setting (bas84 0) takes the range from the pickers' Text.
    <Fact>
    Public Sub LedgerListsTheVoucherInItsDateRange()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                get_box = AddAccount(f, "صندوق ب27", "2751")
                Dim customer = AddAccount(f, "زبون ب27", "2752")
                Dim voucher = CType(Open("Form8", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0303")), Form8)
                Dim lines = CType(voucher.DataGrid1.DataSource, System.Data.DataTable)
                Dim line = lines.NewRow()
                Dim values() As Object = {250, customer, "b27 دفعة"}
                For i = 0 To values.Length - 1
                    line(voucher.DataGrid1.TableStyles(0).GridColumnStyles(i).MappingName) = values(i)
                Next
                lines.Rows.Add(line)
                voucher.DataGrid1.CurrentCell = New DataGridCell(0, 2)
                Application.DoEvents()
                ClickOn(voucher, "Label21")
                ClickOn(voucher, "Label51")
                voucher.Close()
                Dim ledger = CType(Open("Form16", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0702")), Form16)
                ledger.TextBox1.Text = customer
                ledger.RadioButton3.Checked = True
                ledger.DateTimePicker1.Value = New Date(Today.Year, 1, 1)
                ledger.DateTimePicker2.Value = Today
                ledger.ToolStripButton1.PerformClick()
                Application.DoEvents()
                Assert.True(Lists(ledger, 250), "the voucher is not listed: " & String.Join(" // ", boxes.Texts))
                ledger.DateTimePicker1.Value = New Date(Today.Year - 1, 1, 1)
                ledger.DateTimePicker2.Value = New Date(Today.Year - 1, 12, 31)
                ledger.ToolStripButton1.PerformClick()
                Application.DoEvents()
                Assert.False(Lists(ledger, 250), "listed out of its range")
            Finally
                ProgramFixture.CloseOpened(before)
                Using options As New Form72
                    options.Lod_vale1(user_name)
                End Using
            End Try
        End Using
    End Sub

    ' Account reports > ledger (Form16) of a user who sees only his own entries (ucda 1, uc159 0), two sub-accounts
    ' chosen: another user's entry on the second sub-account is left out (the user filter held for the first only).
    <Fact>
    Public Sub ALedgerOfOwnEntriesLeavesOutAnotherUsersEntryOnTheSecondSubAccount()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim was = {ucda, uc159}
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                Dim customer = AddAccount(f, "زبون ب28", "2851")
                Dim table = Modify_table(Modify_table(Modify_table(customer)))
                AccountsTests.AddRow(table, "dedate=" & Format(Today, "yyyy/MM/dd"), "debt=410", "credit=0", "acunt1=فرع1ب28", "acunt16=" & user_name)
                AccountsTests.AddRow(table, "dedate=" & Format(Today, "yyyy/MM/dd"), "debt=420", "credit=0", "acunt1=فرع2ب28", "acunt16=غيره ب28")
                AccountsTests.AddRow(table, "dedate=" & Format(Today, "yyyy/MM/dd"), "debt=430", "credit=0", "acunt1=فرع2ب28", "acunt16=" & user_name)
                ucda = "1" : uc159 = "0"
                Dim ledger = CType(Open("Form16", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0702")), Form16)
                ledger.TextBox1.Text = customer
                ledger.ComboBox2.Text = "فرع1ب28"
                ledger.ComboBox3.Text = "فرع2ب28"
                ledger.RadioButton3.Checked = True
                ledger.DateTimePicker1.Value = New Date(Today.Year, 1, 1)
                ledger.DateTimePicker2.Value = Today
                ledger.ToolStripButton1.PerformClick()
                Application.DoEvents()
                Assert.True(Lists(ledger, 410) And Lists(ledger, 430), "the user's entries are not listed: " & String.Join(" // ", boxes.Texts))
                Assert.False(Lists(ledger, 420), "another user's entry is listed")
            Finally
                ucda = was(0) : uc159 = was(1)
                ProgramFixture.CloseOpened(before)
                Using options As New Form72
                    options.Lod_vale1(user_name)
                End Using
            End Try
        End Using
    End Sub

    ' File options (Form10) on a day-first culture, its quarter settings empty: the quarters take their default dates
    ' and the load goes on to the fields after them (the first quarter's count, 15 as for the other quarters).
    <Fact>
    Public Sub FileOptionsOpenWithTheDefaultQuartersOnADayFirstCulture()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Dim was = {bas654, bas718, bas719, bas721, bas722, bas724, bas725, bas727, bas728}
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                bas654 = "" : bas718 = "" : bas719 = "" : bas721 = "" : bas722 = "" : bas724 = "" : bas725 = "" : bas727 = "" : bas728 = ""
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
                Dim options = CType(Open("Form10", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1301")), Form10)
                Assert.Equal(New Date(Today.Year, 12, 31), options.DateTimePicker9.Value.Date)
                Assert.Equal("15", options.TextBox6.Text)
                Assert.Empty(boxes.Texts)
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = culture
                bas654 = was(0) : bas718 = was(1) : bas719 = was(2) : bas721 = was(3) : bas722 = was(4)
                bas724 = was(5) : bas725 = was(6) : bas727 = was(7) : bas728 = was(8)
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    Private Shared Function Lists(ledger As Form16, amount As Double) As Boolean
        Return ledger.DataGridView1.Rows.Cast(Of DataGridViewRow)().Any(
            Function(r) r.Cells.Cast(Of DataGridViewCell)().Any(Function(c) Val(Convert.ToString(c.Value)) = amount))
    End Function

    ' An account added through the accounts guide (Form113: number, name, ToolStripButton2).
    Private Shared Function AddAccount(f As Form, name As String, num As String) As String
        Dim tree = CType(Open("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
        tree.TextBox1.Text = num
        tree.TextBox2.Text = name
        tree.TextBox3.Text = ""
        tree.ComboBox1.SelectedIndex = 0
        tree.ToolStripButton2.PerformClick()
        tree.Close()
        Return name & "  -" & num
    End Function

    ' A click on a label (labels serve as buttons in these screens).
    Private Shared Sub ClickOn(f As Form, name As String)
        Dim c = f.Controls.Find(name, True).Single()
        Assert.True(c.Enabled, name & " is disabled")
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>The form of that class the action opens (the last one open).</summary>
    Private Shared Function Open(name As String, action As Action) As Form
        action()
        Application.DoEvents()
        Dim opened = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.GetType().Name = name)
        Assert.True(opened IsNot Nothing, name & " did not open")
        Return opened
    End Function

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
