Imports System.Data.SqlClient

' The journal voucher, the day book and the branches directory, each driven from Form1's menus.
<Collection("program")>
Public Class JournalAndBranchesTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Vouchers > journal entry (Form120) on a new company's user, whose cost-centre switch bas139 stays empty until the
    ' voucher options (Form109) are saved: the voucher is saved (R1218, conversion from "" to Double, before).
    <Fact>
    Public Sub AJournalVoucherIsSavedBeforeTheVoucherOptions()
        Dim f = program.MainForm()
        Dim was = bas139
        bas139 = ""
        Try
            WithScreens(Sub(boxes) SaveVoucher(f, boxes, "S2 قيد"))
        Finally
            bas139 = was
        End Try
    End Sub

    ' Vouchers > journal entry (Form120) in English mode, then Account reports > day book (Form116) for today with the
    ' branch list on its first item ("View all"): the voucher's lines are listed (the English all-branches item was
    ' filtered on as a branch name, and the report stayed empty).
    <Fact>
    Public Sub TheDayBookListsTodaysVoucherInEnglishMode()
        Dim f = program.MainForm()
        Dim was = close_lan
        close_lan = 2
        Try
            WithScreens(Sub(boxes)
                            SaveVoucher(f, boxes, "S2 day book")
                            Dim book = CType(Opened("Form116", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0704")), Form116)
                            Assert.Equal("View all", book.ComboBox1.Text)
                            book.DateTimePicker1.Value = Today : book.DateTimePicker2.Value = Today
                            book.ToolStripButton1.PerformClick()
                            Application.DoEvents()
                            Dim accounts = book.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("DataGridViewTextBoxColumn21").Value & "")).ToList()
                            Assert.Contains("S2 صندوق  -7321", accounts)
                        End Sub)
        Finally
            close_lan = was
        End Try
    End Sub

    ' Account reports > day book (Form116) in Arabic mode for today with two cost centres (ComboBox2, ComboBox3) and a
    ' branch (ComboBox1): today's voucher on the second centre is listed on its own branch, and not on a branch with no
    ' entries (the branch bound only the first centre's condition, so the second centre's lines of every branch were
    ' listed).
    <Fact>
    Public Sub TheDayBookKeepsToItsBranchWithTwoCostCentres()
        Dim f = program.MainForm()
        Dim was = close_lan
        close_lan = 1
        Dim listed As New List(Of Boolean)
        Try
            WithScreens(Sub(boxes)
                            If Rows("select * from drarador026 where taa01 = N'S28 طرطوس'").Count = 0 Then
                                Dim b = CType(Opened("Form131", Sub() ProgramFixture.ClickMenu(f, "ButtonItem20")), Form131)
                                b.TextBox1.Text = "S28 طرطوس" : b.TextBox2.Text = "S28 Tartus"
                                b.ToolStripButton2.PerformClick()
                                b.Close()
                            End If
                            SaveVoucher(f, boxes, "S28 day book", "S28 مركز ب")
                            Dim own = CStr(Rows("select * from daily where daily1 = N'S28 مركز ب'").First()("daily10"))
                            For Each branch In {own, "S28 طرطوس"}
                                Dim book = CType(Opened("Form116", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0704")), Form116)
                                book.DateTimePicker1.Value = Today : book.DateTimePicker2.Value = Today
                                book.ComboBox1.Text = branch
                                book.ComboBox2.Text = "S28 مركز أ" : book.ComboBox3.Text = "S28 مركز ب"
                                book.ToolStripButton1.PerformClick()
                                Application.DoEvents()
                                listed.Add(book.DataGridView1.Rows.Cast(Of DataGridViewRow)().Any(Function(r) CStr(r.Cells("DataGridViewTextBoxColumn21").Value & "") = "S2 صندوق  -7321"))
                                book.Close()
                            Next
                        End Sub)
        Finally
            close_lan = was
        End Try
        Assert.Equal({True, False}, listed.ToArray())
    End Sub

    ' Directories > branches (Form131): a branch chosen in the list, the choice cleared, and another branch typed and
    ' saved: it is added, and the branch chosen before keeps its name (the save renamed it).
    <Fact>
    Public Sub ABranchTypedAfterTheChoiceIsClearedIsAdded()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim b = CType(Opened("Form131", Sub() ProgramFixture.ClickMenu(f, "ButtonItem20")), Form131)
                        b.TextBox1.Text = "S7 دمشق" : b.TextBox2.Text = "S7 Damascus"
                        b.ToolStripButton2.PerformClick()
                        Dim item = b.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "S7 دمشق")
                        item.Selected = True
                        Application.DoEvents()
                        item.Selected = False
                        Application.DoEvents()
                        b.TextBox1.Text = "S7 حلب" : b.TextBox2.Text = "S7 Aleppo"
                        b.ToolStripButton2.PerformClick()
                        Assert.Single(Rows("select * from drarador026 where taa01 = N'S7 دمشق'"))
                        Assert.Single(Rows("select * from drarador026 where taa01 = N'S7 حلب'"))
                    End Sub)
    End Sub

    ' Directories > branches (Form131): a branch renamed in both languages while the user's settings hold its foreign
    ' name (basics rsbar, as the upgrade step tahdith137 stores it): rsbar takes the new foreign name.
    <Fact>
    Public Sub ARenamedBranchRenamesItsForeignNameInTheSettings()
        Dim f = program.MainForm()
        Dim was = CStr(Rows("select * from basics where uname = '" & user_name & "'")(0)("rsbar") & "")
        Try
            WithScreens(Sub(boxes)
                            Dim b = CType(Opened("Form131", Sub() ProgramFixture.ClickMenu(f, "ButtonItem20")), Form131)
                            b.TextBox1.Text = "S7 حمص" : b.TextBox2.Text = "S7 Homs"
                            b.ToolStripButton2.PerformClick()
                            SetRsbar("S7 Homs")
                            b.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "S7 حمص").Selected = True
                            Application.DoEvents()
                            b.TextBox1.Text = "S7 حماة" : b.TextBox2.Text = "S7 Hama"
                            b.ToolStripButton2.PerformClick()
                            Assert.Equal("S7 Hama", CStr(Rows("select * from basics where uname = '" & user_name & "'")(0)("rsbar")))
                        End Sub)
        Finally
            SetRsbar(was)
        End Try
    End Sub

    Private Shared Sub SetRsbar(value As String)
        Using c As New SqlConnection(CSUD)
            c.Open()
            Dim cmd As New SqlCommand("update basics set rsbar = @p0 where uname = @p1", c)
            cmd.Parameters.AddWithValue("@p0", value)
            cmd.Parameters.AddWithValue("@p1", user_name)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' Saves a journal voucher (Form120) of 40 between the S2 accounts (made in the chart of accounts, Form113), on the
    ' cost centre given (ComboBox19) if any.
    Private Shared Sub SaveVoucher(f As Form, boxes As MessageBoxes, note As String, Optional centre As String = "")
        For Each a In {"7321:S2 صندوق", "7322:S2 رأس المال"}
            If Rows("select * from treetable where anumber = '" & a.Split(":"c)(0) & "'").Count = 0 Then
                Dim tree = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                tree.ToolStripButton1.PerformClick()
                tree.TextBox1.Text = a.Split(":"c)(0) : tree.TextBox2.Text = a.Split(":"c)(1) : tree.ComboBox1.Text = "ميزانية"
                tree.RadioButton6.Checked = True
                tree.ToolStripButton2.PerformClick()
                tree.Close()
            End If
        Next
        Dim voucher = CType(Opened("Form120", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0301")), Form120)
        Edit(voucher.DataGridView1, 0, "Column8", "7321")
        Edit(voucher.DataGridView1, 0, "Column2", "40")
        Edit(voucher.DataGridView1, 1, "Column8", "7322")
        Edit(voucher.DataGridView1, 1, "Column1", "40")
        voucher.TextBox1.Text = note
        If centre <> "" Then voucher.ComboBox19.Text = centre
        boxes.Texts.Clear()
        voucher.ToolStripButton2.PerformClick()
        Application.DoEvents()
        Assert.True(Rows("select * from bond1 where bnote = N'" & note & "'").Count = 2, String.Join(" | ", boxes.Texts))
        voucher.Close()
    End Sub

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
