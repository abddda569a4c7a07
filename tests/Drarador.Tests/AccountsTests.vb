Imports System.Data.SqlClient
Imports System.Reflection

' Accounts, vouchers, report texts, users and directories, each job driven from Form1 as a user does it.
<Collection("program")>
Public Class AccountsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Chart of accounts (Form113): an edit writes '' into the int column trea10, which SQL Server stores as 0; the
    ' next two accounts are then added (the stand-in kept the text and every add after an edit stopped with R1052).
    <Fact>
    Public Sub TwoAccountsAreAddedAfterAnEdit()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                        a.ToolStripButton1.PerformClick()
                        a.TextBox1.Text = "9241" : a.TextBox2.Text = "AcEdited"
                        a.ToolStripButton2.PerformClick()
                        a.TextBox21.Text = "AcEdited"
                        Raise(a.TextBox21, "OnLeave", EventArgs.Empty)
                        a.ListBox12.SelectedIndex = 0
                        Raise(a.ListBox12, "OnDoubleClick", EventArgs.Empty)
                        a.TextBox2.Text = "AcEditedX"
                        a.ToolStripButton2.PerformClick()
                        For Each acc In {"9242:AcAfterOne", "9243:AcAfterTwo"}
                            a.ToolStripButton1.PerformClick()
                            a.TextBox1.Text = acc.Split(":"c)(0) : a.TextBox2.Text = acc.Split(":"c)(1)
                            a.ToolStripButton2.PerformClick()
                        Next
                    End Sub)
        Assert.Single(Rows("select * from treetable where anumber = '9241' and aname = 'AcEditedX'"))
        Assert.Single(Rows("select * from treetable where anumber = '9242' and aname = 'AcAfterOne'"))
        Assert.Single(Rows("select * from treetable where anumber = '9243' and aname = 'AcAfterTwo'"))
    End Sub

    ' Chart of accounts (Form113): in a company with two main accounts, each with a sub-account, two accounts saved one
    ' after the other without New are both added (the rebuild after the first add selected another main account, and
    ' the second save renamed it) and every other account keeps its name.
    <Fact>
    Public Sub TwoAccountsSavedInARowAreBothAdded()
        Dim f = program.MainForm()
        Dim before As New List(Of String)
        WithScreens(Sub(boxes)
                        Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                        For Each acc In {"9611:AcMainOne:", "961101:AcSubOne:AcMainOne  -9611", "9612:AcMainTwo:", "961201:AcSubTwo:AcMainTwo  -9612"}
                            Dim p = acc.Split(":"c)
                            a.ToolStripButton1.PerformClick()
                            a.TextBox1.Text = p(0) : a.TextBox2.Text = p(1) : a.TextBox3.Text = p(2)
                            a.ToolStripButton2.PerformClick()
                        Next
                        a.Close()
                        before.AddRange(Rows("select * from treetable").Select(Function(r) CStr(r("acom"))))
                        a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                        For Each acc In {"9613:AcInRowOne", "9614:AcInRowTwo"}
                            a.TextBox1.Text = acc.Split(":"c)(0) : a.TextBox2.Text = acc.Split(":"c)(1) : a.TextBox3.Text = ""
                            a.ToolStripButton2.PerformClick()
                        Next
                    End Sub)
        Dim after = Rows("select * from treetable").Select(Function(r) CStr(r("acom"))).ToList()
        Assert.Equal(before.Concat({"AcInRowOne  -9613", "AcInRowTwo  -9614"}).OrderBy(Function(x) x), after.OrderBy(Function(x) x))
    End Sub

    ' Chart of accounts (Form113): a rename reaches a voucher row (drarador006) that names the account only in taa12
    ' and a bill9 row that names it only in bill903 (each rename stopped when no row named it in the first column).
    <Fact>
    Public Sub ARenameReachesRowsThatNameTheAccountInALaterColumn()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                        a.ToolStripButton1.PerformClick()
                        a.TextBox1.Text = "9281" : a.TextBox2.Text = "RnBefore"
                        a.ToolStripButton2.PerformClick()
                        AddRow("drarador006", "taa01=RnVoucher", "taa02=RnOther", "taa12=RnBefore  -9281")
                        AddRow("bill9", "bill901=RnVoucher", "bill902=RnOther", "bill903=RnBefore  -9281")
                        a.TextBox21.Text = "RnBefore"
                        Raise(a.TextBox21, "OnLeave", EventArgs.Empty)
                        a.ListBox12.SelectedIndex = 0
                        Raise(a.ListBox12, "OnDoubleClick", EventArgs.Empty)
                        a.TextBox2.Text = "RnAfter"
                        a.ToolStripButton2.PerformClick()
                    End Sub)
        Dim taa12 = CStr(Rows("select * from drarador006 where taa01 = 'RnVoucher'").Single()("taa12"))
        Dim bill903 = CStr(Rows("select * from bill9 where bill901 = 'RnVoucher'").Single()("bill903"))
        Exec("delete from drarador006 where taa01 = @n", "@n", "RnVoucher")
        Exec("delete from bill9 where bill901 = @n", "@n", "RnVoucher")
        Assert.Equal("RnAfter  -9281", taa12)
        Assert.Equal("RnAfter  -9281", bill903)
    End Sub

    ' Chart of accounts (Form113): after a save the next number is proposed with the carry past a 9 (929 gave the
    ' number proposed before it, and 12345699 gave "1234569:").
    <Fact>
    Public Sub TheNextAccountNumberCarriesPastANine()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                        For Each acc In {"929:NxThreeDigits:930", "12345699:NxEightDigits:12345700"}
                            Dim p = acc.Split(":"c)
                            a.ToolStripButton1.PerformClick()
                            a.TextBox1.Text = p(0) : a.TextBox2.Text = p(1)
                            a.ToolStripButton2.PerformClick()
                            Assert.Equal(p(2), a.TextBox1.Text)
                        Next
                    End Sub)
    End Sub

    ' Report texts (Form69, opened by a double-click on Form1's logo): the first save of a report's texts for a user
    ' lands in the row the report's first selection inserted.
    <Fact>
    Public Sub AReportsTextsAreKeptAtTheFirstSave()
        Dim f = program.MainForm()
        Const report = "ميزان المراجعة لمراكز الكلفة"
        WithScreens(Sub(boxes)
                        Dim w = CType(Opened("Form69", Sub() Raise(f.PictureBox3, "OnDoubleClick", EventArgs.Empty)), Form69)
                        Exec("delete from hamzatt where hamza1 = @r", "@r", report)
                        w.ListBox2.SelectedItem = ProgramFixture.User
                        w.ListBox1.SelectedItem = report
                        w.TextBox6.Text = "RtHeadOffice"
                        w.ToolStripButton2.PerformClick()
                    End Sub)
        Dim row = Rows("select * from hamzatt where hamza1 = N'" & report & "' and hamza15 = '" & ProgramFixture.User & "'").Single()
        Assert.Equal("RtHeadOffice", CStr(row("hamza4")))
    End Sub

    ' Report texts (Form69): a report looked at for another user and then for the current one, saved for all users
    ' (ToolStripButton1), then changed and saved for the current user (ToolStripButton2): the current user's row takes
    ' the change and the other user's row keeps its own texts and name (the per-user save wrote into the row the
    ' all-users save had looked up last, the other user's).
    <Fact>
    Public Sub AReportsTextsSavedForTheUserLeaveAnotherUsersRow()
        Dim f = program.MainForm()
        Const report = "تقرير معاملات"
        AddRow("user_gaid", "uname=g4Second")
        Try
            WithScreens(Sub(boxes)
                            Exec("delete from hamzatt where hamza1 = @r", "@r", report)
                            Dim w = CType(Opened("Form69", Sub() Raise(f.PictureBox3, "OnDoubleClick", EventArgs.Empty)), Form69)
                            w.ListBox2.SelectedItem = "g4Second"
                            w.ListBox1.SelectedItem = report
                            w.ListBox2.SelectedItem = ProgramFixture.User
                            w.TextBox6.Text = "g4AllUsers"
                            w.ToolStripButton1.PerformClick()
                            w.TextBox6.Text = "g4OwnUser"
                            w.ToolStripButton2.PerformClick()
                        End Sub)
            Dim saved = Rows("select * from hamzatt where hamza1 = N'" & report & "'")
            Assert.Equal("g4OwnUser", CStr(saved.Single(Function(r) CStr(r("hamza15")) = ProgramFixture.User)("hamza4")))
            Assert.Equal("g4AllUsers", CStr(saved.Single(Function(r) CStr(r("hamza15")) = "g4Second")("hamza4")))
        Finally
            Exec("delete from user_gaid where uname = @u", "@u", "g4Second")
            Exec("delete from hamzatt where hamza15 = @u", "@u", "g4Second")
        End Try
    End Sub

    ' Report texts (Form69): the point-of-sale invoice saved with no logo stores no logo, and opens again with no
    ' message (an empty picture was stored, which the next opening could not read and asked to save the logo again).
    <Fact>
    Public Sub APointOfSaleInvoiceSavedWithNoLogoOpensAgain()
        Dim f = program.MainForm()
        Const pos = "فاتورة نقطة بيع"
        Dim texts As List(Of String) = Nothing
        WithScreens(Sub(boxes)
                        Exec("delete from hamzaph where txt = @r", "@r", pos)
                        Dim w = CType(Opened("Form69", Sub() Raise(f.PictureBox3, "OnDoubleClick", EventArgs.Empty)), Form69)
                        w.ListBox2.SelectedItem = ProgramFixture.User
                        w.ListBox4.SelectedItem = pos
                        w.TextBox1.Text = "g4PosHead"
                        w.ToolStripButton2.PerformClick()
                        w.ListBox4.SelectedItem = "عرض سعر"
                        boxes.Texts.Clear()
                        w.ListBox4.SelectedItem = pos
                        texts = boxes.Texts.ToList()
                    End Sub)
        Assert.Empty(Rows("select * from hamzaph where txt = N'" & pos & "'"))
        Assert.Empty(texts)
    End Sub

    ' Report texts (Form69): an extra header picture chosen for an invoice that has no logo is saved (the save left
    ' before the header picture when there was no logo).
    <Fact>
    Public Sub AHeaderPictureIsSavedWithoutALogo()
        Dim f = program.MainForm()
        Const invoice = "اذن صرف مالي"
        Try
            WithScreens(Sub(boxes)
                            Exec("delete from hamzaph where txt = @r", "@r", invoice)
                            Exec("delete from hamzaph1 where txt = @r", "@r", invoice)
                            Dim w = CType(Opened("Form69", Sub() Raise(f.PictureBox3, "OnDoubleClick", EventArgs.Empty)), Form69)
                            w.ListBox2.SelectedItem = ProgramFixture.User
                            w.ListBox4.SelectedItem = invoice
                            ' As PictureBox3's click shows the picture the user picks.
                            w.PictureBox3.Image = New System.Drawing.Bitmap(4, 4)
                            w.ToolStripButton2.PerformClick()
                        End Sub)
            Assert.Single(Rows("select * from hamzaph1 where txt = N'" & invoice & "'"))
            Assert.Empty(Rows("select * from hamzaph where txt = N'" & invoice & "'"))
        Finally
            Exec("delete from hamzaph1 where txt = @r", "@r", invoice)
        End Try
    End Sub

    ' Report texts (Form69): a report of the reports list chosen after an invoice that has a header picture shows no
    ' header picture, and its save stores none (the invoice's picture stayed on the screen and was saved for it).
    <Fact>
    Public Sub AReportShowsNoHeaderPictureOfTheInvoiceBeforeIt()
        Dim f = program.MainForm()
        Const invoice = "اذن صرف مالي", report = "تقرير نقص مواد"
        Dim shown As System.Drawing.Image = Nothing
        Try
            Exec("delete from hamzaph1 where txt = @r", "@r", invoice)
            Exec("delete from hamzaph1 where txt = @r", "@r", report)
            Using png As New IO.MemoryStream, cn As New SqlConnection(CSUD), cmd As New SqlCommand("insert into hamzaph1 (photo, txt) values (@p, @t)", cn)
                Using b As New System.Drawing.Bitmap(4, 4)
                    b.Save(png, System.Drawing.Imaging.ImageFormat.Png)
                End Using
                cmd.Parameters.Add("@p", Data.SqlDbType.Image).Value = png.ToArray()
                cmd.Parameters.AddWithValue("@t", invoice)
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
            WithScreens(Sub(boxes)
                            Dim w = CType(Opened("Form69", Sub() Raise(f.PictureBox3, "OnDoubleClick", EventArgs.Empty)), Form69)
                            w.ListBox2.SelectedItem = ProgramFixture.User
                            w.ListBox4.SelectedItem = invoice
                            Assert.NotNull(w.PictureBox3.Image)
                            w.ListBox1.SelectedItem = report
                            shown = w.PictureBox3.Image
                            w.ToolStripButton2.PerformClick()
                        End Sub)
            Assert.Null(shown)
            Assert.Empty(Rows("select * from hamzaph1 where txt = N'" & report & "'"))
        Finally
            Exec("delete from hamzaph1 where txt = @r", "@r", invoice)
            Exec("delete from hamzaph1 where txt = @r", "@r", report)
        End Try
    End Sub

    ' A user frozen in the users screen (Form212) is refused when the name is typed into the log-in box.
    <Fact>
    Public Sub AFrozenUserIsRefusedAtLogIn()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim u = CType(Opened("Form212", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1303")), Form212)
                        u.ToolStripButton1.PerformClick()
                        u.TextBox1.Text = "FzFrozen" : u.TextBox2.Text = "4321" : u.TextBox3.Text = "4321"
                        u.ComboBox4.SelectedItem = "مجمد"
                        u.ToolStripButton2.PerformClick()
                        u.ToolStripButton5.PerformClick()
                    End Sub)
        Assert.Equal("2", CStr(Rows("select * from user_gaid where uname = 'FzFrozen'").Single()("uc190")))
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0101")
                ProgramFixture.LogIn(f, "FzFrozen", "4321")
                Assert.Equal("", data_base_name)
                Assert.Contains(boxes.Texts, Function(t) t.StartsWith("الرجاء التأكد من اسم المستخدم") OrElse t.StartsWith("Please check the user name"))
            Finally
                If data_base_name <> ProgramFixture.Company Then ProgramFixture.LogIn(f, ProgramFixture.User, ProgramFixture.Password)
            End Try
        End Using
        Assert.Equal(ProgramFixture.User, user_name)
        Assert.Equal(ProgramFixture.Company, data_base_name)
    End Sub

    ' Employees directory (Form123): a department saved with a name another card already has shows the name
    ' prompt and is not saved (the save read useid 2 while the check sets 3 for a used name).
    <Fact>
    Public Sub ADepartmentWithAUsedNameIsNotSaved()
        Dim f = program.MainForm()
        Dim texts As List(Of String) = Nothing
        WithScreens(Sub(boxes)
                        Dim d = CType(Opened("Form123", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0203")), Form123)
                        d.TabControl1.SelectedTab = d.TabPage2
                        Application.DoEvents()
                        d.TextBox1.Text = "9251" : d.TextBox2.Text = "EmDeptOne"
                        d.ToolStripButton2.PerformClick()
                        d.ToolStripButton1.PerformClick()
                        d.TextBox1.Text = "9252" : d.TextBox2.Text = "EmDeptOne"
                        d.ToolStripButton2.PerformClick()
                        texts = boxes.Texts
                    End Sub)
        Assert.Single(Rows("select * from employee where enumber = '9251'"))
        Assert.Empty(Rows("select * from employee where enumber = '9252'"))
        Assert.Contains(texts, Function(t) t.Contains("9251"))
    End Sub

    ' Employees directory (Form123): an employee saved with a reminder ticked, chosen in the tree and saved again,
    ' keeps the reminder (choosing the employee cleared the box, so the save stored 0).
    <Fact>
    Public Sub AnEmployeeSavedAgainKeepsItsReminder()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim d = Employee(f, "9261", "EmReminder")
                        d.CheckBox4.Checked = True
                        d.ToolStripButton2.PerformClick()
                        ChooseEmployee(d, "EmReminder")
                        d.ToolStripButton2.PerformClick()
                    End Sub)
        Assert.Equal("1", CStr(Rows("select * from employee where ename = 'EmReminder'").Single()("taa78")))
    End Sub

    ' Employees directory (Form123): a second raise typed after a click on the empty part of the raises list is
    ' saved (the click cleared the new-raise mark, so the save updated no row and said it had).
    <Fact>
    Public Sub ARaiseTypedAfterAClickOnTheEmptyListIsSaved()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim d = Employee(f, "9262", "EmRaises")
                        d.ToolStripButton2.PerformClick()
                        ChooseEmployee(d, "EmRaises")
                        Raise(d.Label147, "OnClick", EventArgs.Empty)
                        d.TextBox8.Text = "500"
                        Raise(d.Label146, "OnClick", EventArgs.Empty)
                        Raise(d.ListView2, "OnClick", EventArgs.Empty)
                        d.TextBox8.Text = "700"
                        Raise(d.Label146, "OnClick", EventArgs.Empty)
                    End Sub)
        Assert.Equal(2, Rows("select * from libraa23 where taa02 = '926201'").Count)
    End Sub

    ' Employees directory (Form123): a user who may edit employees but not add them chooses one, changes the father's
    ' name and saves; the change is saved (the add permission was asked for every save, so edits were refused).
    <Fact>
    Public Sub AnEmployeeIsEditedWithoutTheAddPermission()
        Dim f = program.MainForm()
        Dim add = uempa, edit = uempu
        Try
            WithScreens(Sub(boxes)
                            Dim d = Employee(f, "9263", "EmEditOnly")
                            d.ToolStripButton2.PerformClick()
                            uempa = "0" : uempu = "1"
                            ChooseEmployee(d, "EmEditOnly")
                            d.TextBox15.Text = "EmFather"
                            d.ToolStripButton2.PerformClick()
                        End Sub)
            Assert.Equal("EmFather", CStr(Rows("select * from employee where ename = 'EmEditOnly'").Single()("father")))
        Finally
            uempa = add : uempu = edit
            Exec("delete from employee where enumber like @n", "@n", "9263%")
        End Try
    End Sub

    ' Chart of accounts (Form113) > account groups (Form179): a group chosen from the list, renamed and saved, is saved
    ' again when Save is pressed a second time (its own new name was reported as in use, since the serial kept from
    ' the load was that of the row the first save replaced).
    <Fact>
    Public Sub ARenamedAccountGroupIsSavedASecondTime()
        Dim f = program.MainForm()
        Dim texts As New List(Of String)
        WithScreens(Sub(boxes)
                        Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                        Dim g = CType(Opened("Form179", Sub() a.ToolStripButton7.PerformClick()), Form179)
                        g.TextBox1.Text = "GrFirst179"
                        g.ToolStripButton2.PerformClick()
                        g.ListView2.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "GrFirst179").Selected = True
                        Raise(g.ListView2, "OnClick", EventArgs.Empty)
                        g.TextBox1.Text = "GrSecond179"
                        g.ToolStripButton2.PerformClick()
                        boxes.Texts.Clear()
                        g.ToolStripButton2.PerformClick()
                        texts.AddRange(boxes.Texts)
                    End Sub)
        Assert.DoesNotContain("الرجاء التحقق من اسم المجموعة لانه مستخدم", texts)
        Assert.Contains("لقد تم تعديل اسم مجموعة الحسابات بنجاح", texts)
        Assert.Single(Rows("select * from libraa12 where taa04 = 'GrSecond179'"))
    End Sub

    ' Address book (Form138): with no list filter the empty book lists nothing with no message (A3081 came from
    ' selecting a first row that was not there), and saving a card reloads the list with every card (it reran the
    ' duplicate check's query, which names @nn1).
    <Fact>
    Public Sub TheAddressBookListsTheSavedCardWithNoFilter()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim b = CType(Opened("Form138", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0204")), Form138)
                        b.ToolStripComboBox1.Text = ""
                        If Rows("select * from drarador027").Count = 0 Then Assert.True(boxes.Texts.Count = 0, String.Join(" | ", boxes.Texts))
                        b.TextBox7.Text = "AbNoFilterCard"
                        Raise(b.TextBox7, "OnLeave", EventArgs.Empty)
                        b.ComboBox1.Text = "AbClients"
                        b.ToolStripButton3.PerformClick()
                        Assert.Contains(b.ListView1.Items.Cast(Of ListViewItem)(), Function(i) i.SubItems(1).Text = "AbNoFilterCard")
                        Assert.DoesNotContain(boxes.Texts, Function(t) t.Contains("@nn1"))
                    End Sub)
    End Sub

    ' Address book (Form138), list filtered to the group AbPickGroup: the search suggestion for the first card's mobile,
    ' double-clicked, selects that first card (it selected the second).
    <Fact>
    Public Sub TheAddressBookSearchSelectsTheFirstCardPicked()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim b = CType(Opened("Form138", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0204")), Form138)
                        For Each card In {({"AbPickFirst", "0509241371"}), ({"AbPickSecond", "0509241372"})}
                            b.ToolStripButton4.PerformClick()
                            b.TextBox7.Text = card(0)
                            Raise(b.TextBox7, "OnLeave", EventArgs.Empty)
                            b.TextBox1.Text = card(1) : b.ComboBox1.Text = "AbPickGroup"
                            b.ToolStripButton3.PerformClick()
                        Next
                        b.ToolStripComboBox1.Text = "AbPickGroup"
                        Assert.Equal("AbPickFirst", b.ListView1.Items(0).SubItems(1).Text)
                        b.ToolStripTextBox1.Text = b.ListView1.Items(0).SubItems(2).Text
                        b.ListView2.Items(0).Selected = True
                        Raise(b.ListView2, "OnDoubleClick", EventArgs.Empty)
                        Assert.True(b.ListView1.Items(0).Selected AndAlso Not b.ListView1.Items(1).Selected, String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Membership cards (Form198): first and last browse the saved cards.
    <Fact>
    Public Sub AMembershipCardIsBrowsed()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim m = CType(Opened("Form198", Sub() ProgramFixture.ClickMenu(f, "ButtonItem99")), Form198)
                        m.ToolStripButton1.PerformClick()
                        m.TextBox1.Text = "McBrowsed Member" : m.TextBox31.Text = "0509241111"
                        m.ToolStripButton2.PerformClick()
                        m.ToolStripButton6.PerformClick()
                        m.ToolStripButton9.PerformClick()
                        Assert.Equal("McBrowsed Member", m.TextBox1.Text)
                        Assert.DoesNotContain(boxes.Texts, Function(t) t.Contains("libraa02"))
                    End Sub)
    End Sub

    ' The journal voucher (Form101) takes the journal cash box chosen in the voucher options (Form109) and numbers
    ' the new voucher (it read a box nothing sets, stopped before numbering and its save failed on the empty number).
    <Fact>
    Public Sub TheJournalVoucherIsNumbered()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                        a.ToolStripButton1.PerformClick()
                        a.TextBox1.Text = "9261" : a.TextBox2.Text = "VcTill" : a.RadioButton8.Checked = True
                        a.ToolStripButton2.PerformClick()
                        a.Close()
                        Dim o = CType(Opened("Form109", Sub() ProgramFixture.ClickMenu(f, "ButtonItem76")), Form109)
                        o.ComboBox2.SelectedItem = "VcTill  -9261"
                        o.ToolStripButton2.PerformClick()
                        o.Close()
                        Dim v = CType(Opened("Form101", Sub() ProgramFixture.ClickMenu(f, "ButtonItem92")), Form101)
                        Assert.False(v.GroupBox9.Visible)
                        Assert.Equal("VcTill  -9261", v.TextBox3.Text)
                        Assert.True(Val(v.TextBox1.Text) >= 1)
                    End Sub)
    End Sub

    ' Voucher options (Form109): the list's selection moved to another user without a click (as the arrow keys move
    ' it), then saved: the note shown is saved for the user it was read from and the other user's stays (it was
    ' written over the other user's).
    <Fact>
    Public Sub TheVoucherOptionsAreSavedForTheUserShown()
        Dim f = program.MainForm()
        Dim shown As String = Nothing
        WithScreens(Sub(boxes)
                        If Rows("select * from user_gaid where uname = 'VoOther'").Count = 0 Then
                            Dim u = CType(Opened("Form212", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1303")), Form212)
                            u.ToolStripButton1.PerformClick()
                            u.TextBox1.Text = "VoOther" : u.TextBox2.Text = "4321" : u.TextBox3.Text = "4321"
                            u.ToolStripButton2.PerformClick()
                            u.Close()
                        End If
                        Dim o = CType(Opened("Form109", Sub() ProgramFixture.ClickMenu(f, "ButtonItem76")), Form109)
                        shown = CStr(o.ListBox1.SelectedItem)
                        o.TextBox8.Text = "VoNote"
                        o.ListBox1.SelectedItem = If(shown = "VoOther", ProgramFixture.User, "VoOther")
                        o.ToolStripButton2.PerformClick()
                    End Sub)
        Assert.Equal("VoNote", CStr(Rows("select * from basics where uname = '" & shown & "'").Single()("bal_note")))
        Assert.Empty(Rows("select * from basics where uname <> '" & shown & "' and bal_note = 'VoNote'"))
    End Sub

    ' Users and permissions (Form212): the print right of the accounts view (uashowp, CheckBox106) is saved by an
    ' edit and shown again from its own box, apart from the daily book's print right (udbookp, CheckBox118); the
    ' edit took it from CheckBox118 and the load showed it there.
    <Fact>
    Public Sub TheAccountsPrintRightIsKeptApartFromTheDailyBook()
        Dim f = program.MainForm()
        Dim shown As Boolean
        WithScreens(Sub(boxes)
                        Dim u = CType(Opened("Form212", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1303")), Form212)
                        u.ToolStripButton1.PerformClick()
                        u.TextBox1.Text = "PmPrint" : u.TextBox2.Text = "4321" : u.TextBox3.Text = "4321"
                        u.ToolStripButton2.PerformClick()
                        Dim pick = Sub(name As String)
                                       For Each i As ListViewItem In u.ListView1.Items
                                           i.Selected = (i.SubItems(1).Text.Trim = name)
                                       Next
                                       Application.DoEvents()
                                   End Sub
                        pick("PmPrint")
                        u.CheckBox106.Checked = True : u.CheckBox118.Checked = False
                        u.ToolStripButton2.PerformClick()
                        pick(ProgramFixture.User)
                        u.CheckBox106.Checked = False
                        pick("PmPrint")
                        shown = u.CheckBox106.Checked
                    End Sub)
        Dim row = Rows("select * from user_gaid where uname = 'PmPrint'").Single()
        Assert.Equal("1", CStr(row("uashowp")).Trim)
        Assert.Equal("0", CStr(row("udbookp")).Trim)
        Assert.True(shown)
    End Sub

    ' Users and permissions (Form212) in a company whose branches were all deleted (Form131): the screen still lists
    ' the users, with no message (the load took the first item of the empty group list and stopped there).
    <Fact>
    Public Sub TheUsersAreListedWithNoBranch()
        Dim f = program.MainForm()
        Dim branches = Rows("select * from drarador026")
        Dim listed As List(Of String) = Nothing
        Dim texts As List(Of String) = Nothing
        Exec("delete from drarador026", "@n", "")
        Try
            WithScreens(Sub(boxes)
                            Dim u = CType(Opened("Form212", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1303")), Form212)
                            listed = u.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text.Trim).ToList()
                            texts = boxes.Texts.ToList()
                        End Sub)
        Finally
            For Each b In branches
                AddRow("drarador026", b.Table.Columns.Cast(Of DataColumn)().Where(Function(c) c.ColumnName <> "serial").Select(Function(c) c.ColumnName & "=" & b(c).ToString()).ToArray())
            Next
        End Try
        Assert.Contains(ProgramFixture.User, listed)
        Assert.Empty(texts)
    End Sub

    Private Shared Function Rows(sql As String) As List(Of DataRow)
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function

    Private Shared Sub Exec(sql As String, name As String, value As String)
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand(sql, cn)
            cmd.Parameters.AddWithValue(name, value)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' One row of the table with the given "column=value"s, the other columns empty.
    Friend Shared Sub AddRow(table As String, ParamArray values() As String)
        Dim ds As New DataSet
        Call New SqlDataAdapter("select * from " & table & " where 1 = 0", CSUD).Fill(ds)
        Dim cols = ds.Tables(0).Columns.Cast(Of DataColumn)().Where(Function(c) c.ColumnName <> "serial").Select(Function(c) c.ColumnName).ToList()
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("insert into " & table & " (" & String.Join(",", cols) & ") values (" & String.Join(",", cols.Select(Function(c) "@" & c)) & ")", cn)
            For Each c In cols
                Dim v = values.FirstOrDefault(Function(x) x.StartsWith(c & "="))
                cmd.Parameters.AddWithValue("@" & c, If(v Is Nothing, "", v.Substring(c.Length + 1)))
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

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

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub

    ' The employees directory (Form123) with a department saved and a new employee typed into it, not yet saved.
    Private Shared Function Employee(f As Form1, code As String, name As String) As Form123
        Dim d = CType(Opened("Form123", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0203")), Form123)
        d.TabControl1.SelectedTab = d.TabPage2
        Application.DoEvents()
        d.TextBox1.Text = code : d.TextBox2.Text = name & "Dept"
        d.ToolStripButton2.PerformClick()
        d.ToolStripButton1.PerformClick()
        d.TabControl1.SelectedTab = d.TabPage3
        Application.DoEvents()
        d.TextBox19.Text = code & "01" : d.TextBox18.Text = name
        d.ComboBox6.SelectedItem = name & "Dept -" & code
        Return d
    End Function

    ' Chooses the employee's node in the tree, as a click on it does.
    Private Shared Sub ChooseEmployee(d As Form123, name As String)
        Dim all As New List(Of TreeNode)
        Dim walk As Action(Of TreeNodeCollection) = Sub(nodes)
                                                        For Each n As TreeNode In nodes
                                                            all.Add(n) : walk(n.Nodes)
                                                        Next
                                                    End Sub
        walk(d.TreeView1.Nodes)
        d.TreeView1.SelectedNode = Nothing
        d.TreeView1.SelectedNode = all.Single(Function(n) n.Text.StartsWith(name & " -"))
        Application.DoEvents()
    End Sub
End Class
