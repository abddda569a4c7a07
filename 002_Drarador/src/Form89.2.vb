' Fills ListBox3 with entries from the treetable database table when Label40 is clicked. If
' TextBox4 holds search text, the work is handed to TextBox4's TextChanged handler. Otherwise
' every matching row is loaded through a SqlDataAdapter into a DataSet, and each row's acom value
' is added to the list. Focus then returns to TextBox4.
Imports System.Data.SqlClient
Partial Public Class Form89
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Index of the last row loaded. With no rows it is -1, so the fill loop never runs.
    ''' </summary>
    Dim kk1 As Integer

    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click
        Try
            ' Text made only of spaces trims to empty, so it shows the full list rather than
            ' running a search.
            If TextBox4.Text.Trim <> "" Then
                ' Reuses the text-changed filtering and passes on this click's sender and
                ' arguments.
                TextBox4_TextChanged(sender, e)
            Else
                ListBox3.Items.Clear()
                ' AND binds tighter than OR, so this means aend = '1' with cchek equal to 0 or 1.
                ' Rows with any other cchek value are left out.
                strSQL1 = "select * from treetable where aend = '1' AND cchek = 0 OR aend = '1' AND cchek = 1 order by aname asc"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                ' For example, 5 rows give kk1 = 4, and the loop runs from 0 to 4.
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ListBox3.Items.Clear()
                For i As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ' Rows are shown by acom, although they are sorted by aname.
                    ListBox3.Items.Add(data_row1("acom"))
                    ' This runs only inside the loop, so with zero rows the list keeps whatever
                    ' visibility it already had.
                    ListBox3.Visible = True
                    ListBox3.BringToFront()
                Next
            End If
            TextBox4.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2324")
        End Try
    End Sub

End Class
