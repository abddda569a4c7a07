Imports System.Data.SqlClient

' The lease contracts (Form5) with the rent (Form144) and sale (Form149) contracts in the same table, the
' tenants' dues (Form161), the employees directory (Form123) and the maintenance card (Form171), each driven from Form1
' as a user does it.
<Collection("program")>
Public Class RealEstateFaultsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' A lease loaded after another and saved keeps its own renewal reminder date (it kept the one shown before).
    <Fact>
    Public Sub AnEditedLeaseKeepsItsOwnReminderDate()
        Dim f = program.MainForm()
        WithContracts(Sub(boxes)
                          Dim c = CType(Opened("Form5", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0901")), Form5)
                          Lease(c, "RfReminder One", #1/1/2026#, #12/31/2026#)
                          Lease(c, "RfReminder Two", #1/1/2026#, #12/31/2027#)
                          c.ToolStripButton9.PerformClick()
                          c.ToolStripButton6.PerformClick()
                          c.ToolStripButton2.PerformClick()
                          Assert.Equal("2026/12/01", CStr(Rows("select * from drarador012 where taa03 = 'RfReminder One'").Single()("taa33")))
                      End Sub)
    End Sub

    ' A lease edited and saved while its row can't be written (the table has a column more than the save writes) keeps
    ' its row, and neither that save nor a new lease's shows its success message (the edit deleted the row first).
    <Fact>
    Public Sub ALeaseWhoseRowCannotBeWrittenIsKept()
        Dim f = program.MainForm()
        WithContracts(Sub(boxes)
                          Dim c = CType(Opened("Form5", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0901")), Form5)
                          Lease(c, "RfUnwritten", #1/1/2026#, #12/31/2026#)
                          c.ToolStripButton9.PerformClick()
                          boxes.Texts.Clear()
                          Rows("alter table drarador012 add g4extra varchar(10)")
                          Try
                              c.TextBox5.Text = "13000"
                              c.ToolStripButton2.PerformClick()
                              c.ToolStripButton1.PerformClick()
                              Lease(c, "RfUnwritten New", #1/1/2026#, #12/31/2026#)
                          Finally
                              Rows("alter table drarador012 drop column g4extra")
                          End Try
                          Assert.Equal("12000", CStr(Rows("select * from drarador012 where taa03 = 'RfUnwritten'").Single()("taa17")))
                          Assert.DoesNotContain("تمت عملية التعديل بنجاح", boxes.Texts)
                          Assert.DoesNotContain("تم اضافة العقد بنجاح", boxes.Texts)
                      End Sub)
    End Sub

    ' A rent contract (Form144) and a sale contract (Form149) edited and saved while their rows can't be written (the
    ' table has a column more than the save writes) keep their rows, and neither those saves nor a new contract's show
    ' their success message (the edit deleted the rows first).
    <Fact>
    Public Sub ContractsWhoseRowsCannotBeWrittenAreKept()
        Dim f = program.MainForm()
        WithContracts(Sub(boxes)
                          Dim k = CType(Opened("Form144", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0906")), Form144)
                          Contract(k, "RfRentUnwritten")
                          k.ToolStripButton9.PerformClick()
                          Dim s = CType(Opened("Form149", Sub() ProgramFixture.ClickMenu(f, "ButtonItem33")), Form149)
                          s.ComboBox1.Text = "RfUnwritten Seller" : s.ComboBox2.Text = "RfUnwritten Buyer" : s.TextBox19.Text = "500000"
                          s.ToolStripButton2.PerformClick()
                          s.ToolStripButton9.PerformClick()
                          boxes.Texts.Clear()
                          Rows("alter table drarador012 add g4extra varchar(10)")
                          Try
                              k.TextBox19.Text = "7000"
                              k.ToolStripButton2.PerformClick()
                              s.TextBox19.Text = "600000"
                              s.ToolStripButton2.PerformClick()
                              Contract(k, "RfRentUnwritten New")
                          Finally
                              Rows("alter table drarador012 drop column g4extra")
                          End Try
                          Assert.Equal("6000", CStr(Rows("select * from drarador012 where taa03 = 'RfRentUnwritten'").Single()("taa17")))
                          Assert.Single(Rows("select * from drarador012 where taa03 = 'RfUnwritten Buyer'"))
                          Assert.DoesNotContain("تم تعديل العقد بنجاح", boxes.Texts)
                          Assert.DoesNotContain("تم اضافة العقد بنجاح", boxes.Texts)
                      End Sub)
    End Sub

    ' A rent of 1500.105 is written in words with its fraction, "مئة وخمسة" (Module13: a fraction with hundreds and units
    ' but no tens matched no case and was dropped).
    <Fact>
    Public Sub ARentWithAFractionIsWrittenWithIt()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim c = CType(Opened("Form5", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0901")), Form5)
                        c.TextBox5.Text = "1500.105"
                        Assert.Contains("وخمسة", c.Label17.Text)
                    End Sub)
    End Sub

    ' Delete on a new, empty lease deletes nothing (it deleted the lease shown before New).
    <Fact>
    Public Sub DeleteAfterNewLeavesTheLeaseShownBefore()
        Dim f = program.MainForm()
        WithContracts(Sub(boxes)
                          Dim c = CType(Opened("Form5", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0901")), Form5)
                          Lease(c, "RfKept", #1/1/2026#, #12/31/2026#)
                          c.ToolStripButton9.PerformClick()
                          c.ToolStripButton1.PerformClick()
                          c.ToolStripButton3.PerformClick()
                          Assert.Single(Rows("select * from drarador012 where taa03 = 'RfKept'"))
                      End Sub)
    End Sub

    ' Delete on a new, empty rent receipt (Form127) deletes nothing (it deleted the receipt shown before New).
    <Fact>
    Public Sub DeleteAfterNewLeavesTheReceiptShownBefore()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form127", Sub() ProgramFixture.ClickMenu(f, "ButtonItem78")), Form127)
                        v.TextBox8.Text = "RfReceiptKept" : v.TextBox2.Text = "500"
                        v.ToolStripButton2.PerformClick()
                        v.ToolStripButton9.PerformClick()
                        v.ToolStripButton1.PerformClick()
                        v.ToolStripButton3.PerformClick()
                    End Sub)
        Assert.Single(Rows("select * from drarador022 where taa03 = 'RfReceiptKept'"))
    End Sub

    ' Delete on a new, empty eviction card (Form154) deletes nothing (it deleted the card shown before New).
    <Fact>
    Public Sub DeleteAfterNewLeavesTheEvictionCardShownBefore()
        Dim f = program.MainForm()
        WithContracts(Sub(boxes)
                          Dim p = CType(Opened("Form88", Sub() ProgramFixture.ClickMenu(f, "ButtonItem41")), Form88)
                          p.ToolStripButton1.PerformClick()
                          p.ComboBox5.Text = "RfProvince" : p.ComboBox7.Text = "RfCity" : p.ComboBox8.Text = "RfCityDist"
                          p.ComboBox4.Text = "شقة سكنية" : p.ComboBox11.SelectedItem = "آجار" : p.TextBox52.Text = "RfEvictionFlat"
                          p.ToolStripButton2.PerformClick()
                          p.Close()
                          Dim c = CType(Opened("Form154", Sub() ProgramFixture.ClickMenu(f, "ButtonItem48")), Form154)
                          c.ComboBox1.SelectedIndex = c.ComboBox1.Items.Count - 1
                          c.TextBox4.Text = "RfEvictionKept"
                          c.ToolStripButton2.PerformClick()
                          c.ToolStripButton9.PerformClick()
                          c.ToolStripButton1.PerformClick()
                          c.ToolStripButton3.PerformClick()
                      End Sub)
        Assert.Single(Rows("select * from drarador32 where taa15 = 'RfEvictionKept'"))
    End Sub

    ' A new property payment voucher (Form158) is stored when its number box was left before the save (leaving it
    ' looked the proposed number up, found no voucher, and the save then wrote nothing).
    <Fact>
    Public Sub ANewPaymentVoucherIsSavedAfterItsNumberBoxWasLeft()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form158", Sub() ProgramFixture.ClickMenu(f, "ButtonItem47")), Form158)
                        Dim box = v.ToolStripTextBox1.Control
                        box.GetType().GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {EventArgs.Empty})
                        v.TextBox8.Text = "RfPayeeAfterLeave" : v.TextBox2.Text = "250"
                        v.ToolStripButton2.PerformClick()
                    End Sub)
        Assert.Single(Rows("select * from drarador022 where taa03 = 'RfPayeeAfterLeave'"))
    End Sub

    ' The lease screen's Last and the rent contract screen's First step over their own contracts only (Form5 read a
    ' rent contract's row: A2886; Form144 found nothing at a lease's number).
    <Fact>
    Public Sub EachContractScreenBrowsesItsOwnContracts()
        Dim f = program.MainForm()
        WithContracts(Sub(boxes)
                          Dim c = CType(Opened("Form5", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0901")), Form5)
                          Lease(c, "RfBrowse Lease", #1/1/2026#, #12/31/2026#)
                          Dim k = CType(Opened("Form144", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0906")), Form144)
                          Contract(k, "RfBrowse Rent")
                          boxes.Texts.Clear()
                          c.ToolStripButton9.PerformClick()
                          k.ToolStripButton1.PerformClick()
                          k.ToolStripButton6.PerformClick()
                          Assert.Equal("RfBrowse Lease", c.ComboBox2.Text)
                          Assert.Equal("RfBrowse Rent", k.ComboBox2.Text)
                          Assert.Empty(boxes.Texts)
                      End Sub)
    End Sub

    ' A rent contract (Form144) saved with its end date set by hand and 30 reminder days (TextBox20), loaded after New
    ' (which puts 6 there), shows its stored end date (the reminder days, set last, worked the end date out again).
    <Fact>
    Public Sub ALoadedRentContractShowsItsStoredEndDate()
        Dim f = program.MainForm()
        WithContracts(Sub(boxes)
                          Dim k = CType(Opened("Form144", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0906")), Form144)
                          k.ToolStripButton1.PerformClick()
                          k.ComboBox1.Text = "RfEnd file" : k.ComboBox2.Text = "RfEnd" : k.TextBox19.Text = "6000"
                          k.ComboBox6.SelectedItem = "شهر" : k.TextBox18.Text = "12" : k.TextBox20.Text = "30"
                          k.DateTimePicker1.Value = k.DateTimePicker2.Value.AddMonths(13)
                          k.ToolStripButton2.PerformClick()
                          Dim ending = CStr(Rows("select * from drarador012 where taa03 = 'RfEnd'").Single(Function(r) CStr(r("taa28")) = "رأس")("taa15"))
                          k.ToolStripButton1.PerformClick()
                          k.ToolStripButton9.PerformClick()
                          Assert.Equal("RfEnd", k.ComboBox2.Text)
                          Assert.Equal(ending, Format(k.DateTimePicker1.Value, "yyyy/MM/dd"))
                      End Sub)
    End Sub

    ' A rent contract (Form144) and a sale contract (Form149) are deleted with their rows (the delete looked for
    ' "000001" while the save stores "1").
    <Fact>
    Public Sub RentAndSaleContractsAreDeleted()
        Dim f = program.MainForm()
        WithContracts(Sub(boxes)
                          Dim k = CType(Opened("Form144", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0906")), Form144)
                          Contract(k, "RfDeleted Rent")
                          k.ToolStripButton9.PerformClick()
                          k.ToolStripButton3.PerformClick()
                          Dim s = CType(Opened("Form149", Sub() ProgramFixture.ClickMenu(f, "ButtonItem33")), Form149)
                          s.ComboBox1.Text = "RfDeleted Seller" : s.ComboBox2.Text = "RfDeleted Buyer" : s.TextBox19.Text = "500000"
                          s.ToolStripButton2.PerformClick()
                          s.ToolStripButton9.PerformClick()
                          s.ToolStripButton3.PerformClick()
                          Assert.Empty(Rows("select * from drarador012"))
                      End Sub)
    End Sub

    ' A sale contract (Form149) with a term, edited and saved, keeps that term once (the edit added the terms again).
    <Fact>
    Public Sub AnEditedSaleContractKeepsItsTermOnce()
        Dim f = program.MainForm()
        WithContracts(Sub(boxes)
                          Dim s = CType(Opened("Form149", Sub() ProgramFixture.ClickMenu(f, "ButtonItem33")), Form149)
                          s.ComboBox1.Text = "RfTerm Seller" : s.ComboBox2.Text = "RfTerm Buyer" : s.TextBox19.Text = "500000"
                          s.DataGridView1.Rows.Add("1", "RfTerm paid in cash")
                          s.ToolStripButton2.PerformClick()
                          s.ToolStripButton9.PerformClick()
                          s.ToolStripButton2.PerformClick()
                          Assert.Single(Rows("select * from drarador012 where taa24 = 'RfTerm paid in cash'"))
                      End Sub)
    End Sub

    ' A lease of 12000 in one payment, begun today, shows 12000 due in the tenants' dues (Form161 left it out).
    <Fact>
    Public Sub ALeaseShowsInTheTenantsDues()
        Dim f = program.MainForm()
        Dim due As Object = Nothing
        WithContracts(Sub(boxes)
                          Dim c = CType(Opened("Form5", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0901")), Form5)
                          Lease(c, "RfDues Tenant", Today, Today.AddYears(1))
                          Dim d = CType(Opened("Form161", Sub() ProgramFixture.ClickMenu(f, "ButtonItem51")), Form161)
                          d.DateTimePicker1.Value = Today.AddDays(-1) : d.DateTimePicker2.Value = Today.AddDays(1)
                          d.ToolStripButton1.PerformClick()
                          due = d.DataGridView2.Rows.Cast(Of DataGridViewRow)().Single(Function(x) CStr(x.Cells("Column4").Value) = "RfDues Tenant").Cells("Column5").Value
                      End Sub)
        Assert.Equal(12000D, CDec(due))
    End Sub

    ' A contract of the apartment begun today in two payments, the second due today with 150 of electricity and none in
    ' the first, shows the 150 in the apartment's statement (Form160 tested the first payment's electricity).
    <Fact>
    Public Sub TheSecondPaymentsElectricityShowsInTheApartmentStatement()
        Dim f = program.MainForm()
        Dim day = Format(Today, "yyyy/MM/dd")
        WithContracts(Sub(boxes)
                          Try
                              AccountsTests.AddRow("qq2", "taa02=RfCity", "taa12=2")
                              AccountsTests.AddRow("qq2", "taa02=RfCity", "taa03=RfDistrict", "taa12=3")
                              AccountsTests.AddRow("qq2", "taa02=RfCity", "taa03=RfDistrict", "taa04=RfStreet", "taa12=4")
                              AccountsTests.AddRow("qq2", "taa02=RfCity", "taa03=RfDistrict", "taa04=RfStreet", "taa05=RfBuilding", "taa12=5")
                              AccountsTests.AddRow("qq1", "taa03=RfCity", "taa04=RfDistrict", "taa138=RfStreet", "taa139=RfBuilding", "taa192=RfFlat")
                              AccountsTests.AddRow("drarador012", "taa01=1", "taa28=رأس", "taa97=RfCity", "taa98=RfDistrict", "taa99=RfStreet", "taa100=RfBuilding",
                                     "taa42=RfFlat", "taa29=" & day, "taa19=1000", "taa34=" & day, "taa21=500", "taa67=150")
                              Dim s = CType(Opened("Form160", Sub() ProgramFixture.ClickMenu(f, "ButtonItem50")), Form160)
                              s.ComboBox1.SelectedItem = "RfCity" : s.ComboBox2.SelectedItem = "RfDistrict" : s.ComboBox3.SelectedItem = "RfStreet"
                              s.ComboBox4.SelectedItem = "RfBuilding" : s.ComboBox5.SelectedItem = "RfFlat"
                              s.DateTimePicker1.Value = Today.AddDays(-1) : s.DateTimePicker2.Value = Today.AddDays(1)
                              s.ToolStripButton1.PerformClick()
                              Dim debits = s.DataGridView2.Rows.Cast(Of DataGridViewRow)().Where(Function(x) Not x.IsNewRow).Select(Function(x) Val(x.Cells(1).Value)).ToList()
                              Assert.Equal({1000.0, 500.0, 150.0}, debits.OrderByDescending(Function(x) x).ToArray())
                          Finally
                              Rows("delete from qq2 where taa02 = 'RfCity'")
                              Rows("delete from qq1 where taa03 = 'RfCity'")
                          End Try
                      End Sub)
    End Sub

    ' A rent contract double-clicked in the tenants' dues (Form161) opens in the rent contract screen Form144 on its
    ' number (it opened the lease screen Form110, blank with "not found").
    <Fact>
    Public Sub ARentContractOfTheDuesOpensInItsOwnScreen()
        Dim f = program.MainForm()
        WithContracts(Sub(boxes)
                          Dim c = CType(Opened("Form5", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0901")), Form5)
                          Lease(c, "RfOpen Lease", Today, Today.AddYears(1))
                          Dim k = CType(Opened("Form144", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0906")), Form144)
                          Contract(k, "RfOpen Rent")
                          Dim number = CStr(Rows("select * from drarador012 where taa03 = 'RfOpen Rent'").First()("taa01"))
                          Dim d = CType(Opened("Form161", Sub() ProgramFixture.ClickMenu(f, "ButtonItem51")), Form161)
                          d.DateTimePicker1.Value = Today.AddDays(-1) : d.DateTimePicker2.Value = Today.AddDays(1)
                          d.ToolStripButton1.PerformClick()
                          d.DataGridView2.CurrentCell = d.DataGridView2.Rows.Cast(Of DataGridViewRow)().Single(Function(x) CStr(x.Cells("Column4").Value) = "RfOpen Rent").Cells("Column1")
                          Dim shown = CType(Opened("Form144", Sub() DoubleClick(d.DataGridView2)), Form144)
                          Assert.Equal(number, shown.ToolStripTextBox1.Text)
                          Assert.Equal("RfOpen Rent", shown.ComboBox2.Text)
                      End Sub)
    End Sub

    ' Employees directory (Form123): a department saved on its tab is in the employee's department list, and two
    ' employees saved one after the other on the personal data tab keep the codes typed (the list was empty, 101
    ' became 104, and the second save took the department path: A1368).
    <Fact>
    Public Sub TwoEmployeesAreSavedInADepartmentOfTheList()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim d = CType(Opened("Form123", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0203")), Form123)
                        d.TabControl1.SelectedTab = d.TabPage2
                        Application.DoEvents()
                        d.TextBox1.Text = "9381" : d.TextBox2.Text = "RfDept"
                        d.ToolStripButton2.PerformClick()
                        For Each employee In {"938101:RfEmployee One", "938102:RfEmployee Two"}
                            d.ToolStripButton1.PerformClick()
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            d.TextBox19.Text = employee.Split(":"c)(0) : d.TextBox18.Text = employee.Split(":"c)(1)
                            d.ComboBox6.SelectedItem = "RfDept -9381"
                            d.ToolStripButton2.PerformClick()
                        Next
                    End Sub)
        Dim saved = Rows("select * from employee where ename like 'RfEmployee%' order by enumber")
        Assert.Equal({"938101", "938102"}, saved.Select(Function(r) CStr(r("enumber"))).ToArray())
    End Sub

    ' A maintenance card (Form171) with two staff rows, loaded again and saved with a new note, keeps both staff rows
    ' (the load left row 0's name blank, so the save deleted the card's staff rows and wrote none back).
    <Fact>
    Public Sub AnEditedMaintenanceCardKeepsItsStaff()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim s = CType(Opened("Form152", Sub() ProgramFixture.ClickMenu(f, "ButtonItem117")), Form152)
                        Dim c = CType(Opened("Form171", Sub() s.BubbleButton3.PerformClick()), Form171)
                        c.TextBox2.Text = "RfMaintCo" : c.ComboBox3.Text = "KSA"
                        c.DataGridView1.Rows(0).Cells("Column2").Value = "RfStaff One"
                        c.DataGridView1.Rows(1).Cells("Column2").Value = "RfStaff Two"
                        c.ToolStripButton2.PerformClick()
                        Assert.Equal(2, Rows("select * from drarador33 where taa06 like 'RfStaff%'").Count)
                        c.ToolStripButton9.PerformClick()
                        c.TextBox9.Text = "RfEdited"
                        c.ToolStripButton2.PerformClick()
                        Assert.Equal(2, Rows("select * from drarador33 where taa06 like 'RfStaff%'").Count)
                    End Sub)
    End Sub

    ' A maintenance card of one month from 31 January ends on the last day of February (it showed the 30th).
    <Fact>
    Public Sub AOneMonthCardFromTheLastOfJanuaryEndsInFebruary()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim s = CType(Opened("Form152", Sub() ProgramFixture.ClickMenu(f, "ButtonItem117")), Form152)
                        Dim c = CType(Opened("Form171", Sub() s.BubbleButton3.PerformClick()), Form171)
                        c.DomainUpDown2.Text = "01"
                        c.DateTimePicker1.Value = New Date(2025, 1, 31)
                        Assert.Equal(Format(New Date(2025, 2, 28), "yyyy/MM/dd"), c.Label13.Text)
                    End Sub)
    End Sub

    ' Property cards (Form88): a sale card priced 99 is found by a sale search from 99 to 120, in its province and
    ' with no province chosen (99 was stored and searched one zero short, so it fell outside the range; and a search
    ' with no province listed nothing).
    <Fact>
    Public Sub ASaleSearchFindsACardPricedAtAnAllNinesAmount()
        Dim f = program.MainForm()
        WithCards(Sub(boxes)
                      Dim p = CType(Opened("Form88", Sub() ProgramFixture.ClickMenu(f, "ButtonItem41")), Form88)
                      For Each price In {"99", "150"}
                          p.ToolStripButton1.PerformClick()
                          p.ComboBox5.Text = "g3Province" : p.ComboBox7.Text = "g3City" : p.ComboBox8.Text = "g3CityDist"
                          p.ComboBox4.Text = "شقة سكنية" : p.ComboBox11.SelectedItem = "بيع"
                          p.TextBox52.Text = "g3Sale" & price : p.TextBox91.Text = price
                          p.ToolStripButton2.PerformClick()
                      Next
                      p.Close()
                      p = CType(Opened("Form88", Sub() ProgramFixture.ClickMenu(f, "ButtonItem41")), Form88)
                      p.ComboBox15.SelectedItem = "بيع" : p.TextBox82.Text = "99" : p.TextBox83.Text = "120"
                      Dim listed = Function() p.ListView1.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(2).Text).ToList()
                      p.ComboBox6.SelectedItem = "g3Province"
                      p.buttonX11.PerformClick()
                      Assert.Equal({"g3Sale99"}, listed())
                      p.ComboBox6.SelectedIndex = -1
                      p.buttonX11.PerformClick()
                      Assert.Equal({"g3Sale99"}, listed())
                  End Sub)
    End Sub

    ' Property cards (Form88): a card whose newly picked picture can no longer be read when it is saved keeps the
    ' photo stored before (the photo was deleted before the file was opened).
    <Fact>
    Public Sub AnUnreadablePictureKeepsTheStoredPhoto()
        Dim f = program.MainForm()
        Dim picture = IO.Path.Combine(IO.Path.GetTempPath(), "g3Photo.png")
        Using b As New Drawing.Bitmap(2, 2)
            b.Save(picture, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim slot = GetType(Form88).GetField("picok", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        WithCards(Sub(boxes)
                      Dim p = CType(Opened("Form88", Sub() ProgramFixture.ClickMenu(f, "ButtonItem41")), Form88)
                      p.ToolStripButton1.PerformClick()
                      p.ComboBox5.Text = "g3Province" : p.ComboBox7.Text = "g3City" : p.ComboBox8.Text = "g3CityDist"
                      p.ComboBox4.Text = "شقة سكنية" : p.ComboBox11.SelectedItem = "بيع" : p.TextBox52.Text = "g3Photographed"
                      slot.SetValue(p, picture)
                      p.ToolStripButton2.PerformClick()
                      p.Close()
                      p = CType(Opened("Form88", Sub() ProgramFixture.ClickMenu(f, "ButtonItem41")), Form88)
                      p.ComboBox15.SelectedItem = "بيع"
                      p.ComboBox6.SelectedItem = "g3Province"
                      p.buttonX11.PerformClick()
                      p.ListView1.Items.Cast(Of ListViewItem)().Single(Function(x) x.SubItems(2).Text = "g3Photographed").Selected = True
                      Application.DoEvents()
                      Dim card = p.Label8.Text
                      Assert.Single(Rows("select * from pq1 where txt = '" & card & "' and txtx = '1'"))
                      slot.SetValue(p, IO.Path.Combine(IO.Path.GetTempPath(), "g3Moved.png"))
                      p.ToolStripButton2.PerformClick()
                      Assert.Single(Rows("select * from pq1 where txt = '" & card & "' and txtx = '1'"))
                  End Sub)
    End Sub

    ' A lease typed into Form5 and saved: one payment, reminder a month before its end.
    Private Shared Sub Lease(c As Form5, tenant As String, start As Date, ending As Date)
        c.ComboBox1.Text = tenant & " owner" : c.ComboBox2.Text = tenant : c.TextBox5.Text = "12000"
        c.ComboBox6.SelectedItem = "قسط واحد"
        c.DateTimePicker1.Value = start : c.DateTimePicker4.Value = ending
        c.ComboBox10.SelectedItem = "قبل شهر"
        c.ToolStripButton2.PerformClick()
    End Sub

    ' A rent contract typed into Form144 and saved.
    Private Shared Sub Contract(k As Form144, tenant As String)
        k.ToolStripButton1.PerformClick()
        k.ComboBox1.Text = tenant & " file" : k.ComboBox2.Text = tenant : k.TextBox19.Text = "6000"
        k.ComboBox6.SelectedItem = "شهر" : k.TextBox18.Text = "12"
        k.ToolStripButton2.PerformClick()
    End Sub

    ' The steps on an empty contracts table, as a new company has it, emptied again after: the demo takes six rows
    ' in it at most (c_dem1), and other tests add contracts too.
    Private Shared Sub WithContracts(steps As Action(Of MessageBoxes))
        Rows("delete from drarador012")
        Try
            WithScreens(steps)
        Finally
            Rows("delete from drarador012")
        End Try
    End Sub

    ' The steps on empty property card tables (qq1, pq1), emptied again after: the demo takes six cards at most
    ' (c_dem1), and other tests add cards too.
    Private Shared Sub WithCards(steps As Action(Of MessageBoxes))
        Rows("delete from qq1")
        Rows("delete from pq1")
        Try
            WithScreens(steps)
        Finally
            Rows("delete from qq1")
            Rows("delete from pq1")
        End Try
    End Sub

    Private Shared Function Rows(sql As String) As List(Of DataRow)
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return If(ds.Tables.Count = 0, New List(Of DataRow), ds.Tables(0).Rows.Cast(Of DataRow)().ToList())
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

    ' A double-click on the control, as the mouse raises it.
    Private Shared Sub DoubleClick(c As Control)
        Dim e As New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)
        c.GetType().GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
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
