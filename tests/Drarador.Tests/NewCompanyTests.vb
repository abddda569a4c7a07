Imports System.Data.SqlClient

' A company made through File > New database (Process4) has run the program's numbered upgrade steps, so it
' has their settings defaults and the tables they make, and the tables its screens read and write that no step makes.
<Collection("program")>
Public Class NewCompanyTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    Private Shared Function Value(sql As String) As String
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter(sql, CSUD)
        da.SelectCommand.Parameters.AddWithValue("@p0", ProgramFixture.User)
        da.Fill(ds)
        Return CStr(ds.Tables(0).Rows(0)(0))
    End Function

    ' bas435 "220" is apd_bc's, the user's basics2 row with its colour tahdith191's; drarador_ph01/ph03 are tahdith193's.
    <Fact>
    Public Sub ANewCompanyHasTheUpgradeStepsSettingsAndTables()
        program.MainForm()
        Assert.Equal("220", Value("select bas435 from basics1 where uname = @p0"))
        Assert.Equal("#6495ed", Value("select bas676 from basics2 where uname = @p0"))
        Dim missing As New List(Of String)
        For Each t In {"drarador_ph01", "drarador_ph03", "drarador012", "drarador013", "hamzatt", "libraw02", "libraa17"}
            Try
                Call New SqlDataAdapter("select * from " & t & " where 1 = 0", CSUD).Fill(New DataSet)
            Catch ex As SqlException
                missing.Add(t)
            End Try
        Next
        Assert.Empty(missing)
    End Sub

    ' bas16, which no step gives, is Form72's "0": the items directory (Form62) sets up without A1420.
    <Fact>
    Public Sub TheItemsDirectoryOpensWithNoMessage()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0202")
                Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(x) x.GetType().Name = "Form62")
                Assert.Empty(boxes.Texts)
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' Form117's save writes its journal entry to bond1 (35 values by name; the table has bon1 to bon40): the customer
    ' account's debit and the fee's credit.
    <Fact>
    Public Sub AServiceTransactionSavesItsJournalEntry()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem108")
                Dim t = Application.OpenForms.OfType(Of Form117)().Single()
                t.ToolStripButton1.PerformClick()
                t.TextBox13.Text = "nc117 customer" : t.ComboBox8.Text = "nc117"
                t.ComboBox1.Text = "nc117 fees" : t.ComboBox2.Text = "nc117 insurance" : t.ComboBox10.Text = "nc117 check" : t.ComboBox3.Text = "nc117 work"
                t.TextBox7.Text = "nc117 note" : t.TextBox8.Text = "40"
                t.ToolStripButton2.PerformClick()
                Application.DoEvents()
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
        Assert.Equal("2", Value("select count(*) from bond1 where declaration like '%/ nc117 note' and bkind = 'قيد'"))
    End Sub

    ' Form167's setup reads the quote's settings (bas338, the column settings bas257-bas290, bas336-bas374) that Process4
    ' gives as Form72's save writes them from its untouched boxes: with a store, the quote opens with no conversion
    ' message (A4158), bas653 (File options, empty) being compared with "1".
    <Fact>
    Public Sub TheQuoteOpensWithNoConversionMessage()
        Dim f = program.MainForm()
        If Value("select count(*) from stores1") = "0" Then Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem54")
                Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(x) x.GetType().Name = "Form167")
                Assert.DoesNotContain(boxes.Texts, Function(m) m.Contains("Conversion"))
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub
End Class
