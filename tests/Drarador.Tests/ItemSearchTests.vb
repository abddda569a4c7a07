Imports System.Data.SqlClient
Imports System.Reflection

<Collection("program")>
Public Class ItemSearchTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' The stock count (Form39, from its menu item): typing in the item box opens the item search (Form70) on the typed
    ' text, its search label opens it empty to type in; the item picked there is in the item box when the count is back
    ' in front.
    <Theory>
    <InlineData("TextBox1")>
    <InlineData("Label2")>
    Public Sub TheItemSearchFillsTheCountsItemBox(caller As String)
        Dim f = program.MainForm()
        Const name = "صنف للبحث"
        AddItem(name)
        Using boxes As New MessageBoxes
            Dim before = Application.OpenForms.Cast(Of Form)().ToList()
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0601")
                Dim count = CType(Application.OpenForms.Cast(Of Form)().Except(before).Single(Function(x) x.GetType().Name = "Form39"), Form39)
                Dim shown = Application.OpenForms.Cast(Of Form)().ToList()
                If caller = "TextBox1" Then
                    count.TextBox1.Text = "للبحث"
                Else
                    Raise(count.Label2, "OnClick")
                End If
                Application.DoEvents()
                Dim search = Application.OpenForms.OfType(Of Form70)().Except(shown.OfType(Of Form70)()).Single()
                If caller = "Label2" Then search.TextBox1.Text = "للبحث"
                Assert.Contains(name, search.ListBox1.Items.Cast(Of String)())
                search.ListBox1.SelectedItem = name
                search.Button1.PerformClick()
                Application.DoEvents()
                Assert.Empty(Application.OpenForms.OfType(Of Form70)())
                ' Back on the count (Xvfb has no window manager to tell Mono the window is active again).
                Raise(count, "OnActivated")
                Assert.Equal(name, count.TextBox1.Text)
                Assert.True(boxes.Texts.Count = 0, String.Join(" | ", boxes.Texts))
            Finally
                ProgramFixture.CloseOpened(before)
                RemoveItem(name)
            End Try
        End Using
    End Sub

    Private Shared Sub Raise(c As Control, method As String)
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {EventArgs.Empty})
    End Sub

    ' One item of treetable1 (code 99 under group 01, as the items guide places it; the other columns empty); it has
    ' no movement table, so the test takes it away again.
    Private Shared Sub AddItem(name As String)
        Dim ds As New DataSet
        Call New SqlDataAdapter("select * from treetable1 where 1 = 0", CSUD).Fill(ds)
        Dim cols = ds.Tables(0).Columns.Cast(Of DataColumn)().Where(Function(c) c.ColumnName <> "serial").Select(Function(c) c.ColumnName).ToList()
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("insert into treetable1 (" & String.Join(",", cols) & ") values (" & String.Join(",", cols.Select(Function(c) "@" & c)) & ")", cn)
            For Each c In cols
                Dim v = {"mname=" & name, "mcom=" & name & "  -99", "mnumber=99", "mfraction=0199", "flength=2", "mchek=1"}.FirstOrDefault(Function(x) x.StartsWith(c & "="))
                cmd.Parameters.AddWithValue("@" & c, If(v Is Nothing, "", v.Substring(c.Length + 1)))
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Sub RemoveItem(name As String)
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("delete from treetable1 where mname = @p", cn)
            cmd.Parameters.AddWithValue("@p", name)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class
