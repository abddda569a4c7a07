Imports System.Data.SqlClient

' The sales order (Form143) and the sales return (Form176) on the company made through File > New database.
<Collection("program")>
Public Class NewCompanyOrderReturnTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' With a store and their accounts linked, both set up to their new number with no message: the order reads bas1
    ' (Process4 gives Form72's "0") and bas62 (empty, compared as text) as numbers no longer (A4178).
    <Fact>
    Public Sub TheOrderAndTheReturnOpenWithNoMessage()
        Dim f = Company()
        WithAccounts("nc19 المبيعات  -1919",
                     Sub()
                         For Each item In {"ButtonItem37:Form143", "ButtonItem0403:Form176"}
                             Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                             Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
                                 Try
                                     ProgramFixture.ClickMenu(f, item.Split(":"c)(0))
                                     Dim screen = Application.OpenForms.Cast(Of Form)().Except(before).Single(Function(x) x.GetType().Name = item.Split(":"c)(1))
                                     Assert.True(boxes.Texts.Count = 0, item & ": " & String.Join(" | ", boxes.Texts))
                                     Dim number = If(TypeOf screen Is Form143, CType(screen, Form143).ToolStripTextBox1.Text, CType(screen, Form176).ToolStripTextBox1.Text)
                                     Assert.True(Val(number) > 0, item & ": no new number")
                                 Finally
                                     ProgramFixture.CloseOpened(before)
                                 End Try
                             End Using
                         Next
                     End Sub)
    End Sub

    ' A return account that is not in the chart (a new company has the upgrade steps' names and no chart): the return
    ' tells to make and link it and closes, its setup going no further (it reached the closed grid: "DataGridView has
    ' no columns", A2404).
    <Fact>
    Public Sub AReturnWithAnAccountNotMadeStopsAtTheLinkMessage()
        Dim f = Company()
        WithAccounts("nc19 المبيعات  -1919",
                     Sub()
                         Dim was = bas410
                         bas410 = "nc19 مرتجع مبيعات  -1918"
                         Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                         Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
                             Try
                                 ProgramFixture.ClickMenu(f, "ButtonItem0403")
                                 Assert.Equal({"الرجاء التأكد من إنشاء وربط حسابات المتاجرة للفاتورة في لوحة التحكم - خيارات الفواتير"}, boxes.Texts.ToArray())
                             Finally
                                 bas410 = was
                                 ProgramFixture.CloseOpened(before)
                             End Try
                         End Using
                     End Sub)
    End Sub

    ' The company with a store (as the items guide saves one) and the account nc19 made in the chart of accounts
    ' (Form113), whose table the screens check their linked accounts against.
    Private Function Company() As Form1
        Dim f = program.MainForm()
        If Count("select count(*) from stores1") = 0 Then Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        If Count("select count(*) from treetable where anumber = '1919'") = 0 Then
            Dim before = Application.OpenForms.Cast(Of Form)().ToList()
            Using New MessageBoxes With {.Reply = DialogResult.OK}
                Try
                    ProgramFixture.ClickMenu(f, "ButtonItem0201")
                    Dim a = Application.OpenForms.OfType(Of Form113)().Single()
                    a.ToolStripButton1.PerformClick()
                    a.TextBox1.Text = "1919" : a.TextBox2.Text = "nc19 المبيعات" : a.ComboBox1.Text = "متاجرة"
                    a.ToolStripButton2.PerformClick()
                Finally
                    ProgramFixture.CloseOpened(before)
                End Try
            End Using
        End If
        Return f
    End Function

    ' Runs the steps with the order's and the return's accounts (sales, discount, transport, receivables, cash box;
    ' the return's four) linked to acc, as the invoice options link them, and as they were again after.
    Private Shared Sub WithAccounts(acc As String, steps As Action)
        Dim was = {m_sel, m_sdis_s, m_tran_s, d_payment, selbox, bas410, bas411, bas412, bas413}
        m_sel = acc : m_sdis_s = acc : m_tran_s = acc : d_payment = acc : selbox = acc
        bas410 = acc : bas411 = acc : bas412 = acc : bas413 = acc
        Try
            steps()
        Finally
            m_sel = was(0) : m_sdis_s = was(1) : m_tran_s = was(2) : d_payment = was(3) : selbox = was(4)
            bas410 = was(5) : bas411 = was(6) : bas412 = was(7) : bas413 = was(8)
        End Try
    End Sub

    Private Shared Function Count(sql As String) As Integer
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return CInt(ds.Tables(0).Rows(0)(0))
    End Function
End Class
