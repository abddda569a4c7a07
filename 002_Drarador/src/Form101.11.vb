' Form101 handlers that manage label hover styling, hide popup list boxes and group boxes, and
' look up a number from the bond4 table by order value. A group of labels acts as two choices
' inside GroupBox12. Hover, focus and leave events all go through Label86_MouseMove, which resets
' both labels to regular before one is underlined. TextBox8 lookups write into TextBox1 and then
' run TextBox1_Leave, so that handler's work follows every successful lookup.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Drawing.Graphics
Imports System.Drawing.Color

Partial Public Class Form101
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaving the button clears any underline on the two choice labels. The MouseEventArgs is
    ''' never assigned, which is harmless because Label86_MouseMove reads neither argument.
    ''' </summary>
    Private Sub Button21_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Leave

        Dim e1 As System.Windows.Forms.MouseEventArgs
        Label86_MouseMove(sender, e1)
    End Sub

    ''' <summary>
    ''' Focusing this button shows Label85 as highlighted: both labels are reset first, then
    ''' Label85_MouseMove underlines Label85.
    ''' </summary>
    Private Sub Button22_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Enter

        Dim e1 As System.Windows.Forms.MouseEventArgs
        Label86_MouseMove(sender, e1)
        Label85_MouseMove(sender, e1)
    End Sub

    Private Sub Button22_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Leave

        Dim e1 As System.Windows.Forms.MouseEventArgs
        Label86_MouseMove(sender, e1)
    End Sub

    ''' <summary>
    ''' Chooses the first option: closes GroupBox12, shows GroupBox2 and carries TextBox3's text
    ''' over into TextBox4.
    ''' </summary>
    Private Sub Label84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label84.Click
        Dim mmm As System.Windows.Forms.MouseEventArgs
        Label86_MouseMove(sender, mmm)


        GroupBox12.Visible = False
        GroupBox2.Visible = True
        TextBox4.Text = TextBox3.Text
    End Sub

    ''' <summary>
    ''' Chooses the second option: closes GroupBox12, sets acount_exist1 back to 0 and clears
    ''' TextBox2 with focus, so a new value can be typed.
    ''' </summary>
    Private Sub Label85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label85.Click
        Dim mmm As System.Windows.Forms.MouseEventArgs
        Label86_MouseMove(sender, mmm)

        GroupBox12.Visible = False
        acount_exist1 = 0
        TextBox2.Text = ""
        TextBox2.Focus()

    End Sub

    ''' <summary>
    ''' Hover highlight: the reset call runs first so only the label under the pointer stays
    ''' underlined.
    ''' </summary>
    Private Sub Label84_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label84.MouseMove
        Label86_MouseMove(sender, e)
        Label84.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label85_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label85.MouseMove
        Label86_MouseMove(sender, e)
        Label85.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Shared reset used by every hover, focus and leave handler here; it ignores sender and e, so
    ''' callers may pass any value, including Nothing.
    ''' </summary>
    Private Sub Label86_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label86.MouseMove
        Label84.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Regular)
        Label85.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Clicking any of these labels closes the ListBox2 popup. Label23 is also handled by
    ''' Label43_Click, so clicking it closes both popups.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click, Label18.Click, Label19.Click, Label12.Click, Label11.Click, Label10.Click, Label9.Click, Label8.Click, Label6.Click, Label5.Click, Label4.Click, Label3.Click, Label23.Click, Label207.Click, Label78.Click, Label79.Click
        ListBox2.Items.Clear()
        ListBox2.Visible = False
    End Sub

    Private Sub Form101_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ListBox2.Items.Clear()
        ListBox2.Visible = False
    End Sub

    Private Sub Label43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click, Label40.Click, Label41.Click, Label42.Click, Label43.Click, Label2.Click, Label28.Click, Label83.Click
        ListBox3.Items.Clear()
        ListBox3.Visible = False
    End Sub

    Private Sub MenuItem8_Click(sender As Object, e As EventArgs) Handles MenuItem8.Click
        Label48_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Pressing Enter (character 13) runs the same lookup as leaving the box.
    ''' </summary>
    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        Try : If (e.KeyChar = Chr(13)) Then
                TextBox8_Leave(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1903")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up bond4 rows whose orderz equals the typed number and copies bnumber from the last
    ''' row returned into TextBox1. Example: "12" queries orderz = "12"; if that last row has
    ''' bnumber "7", TextBox1 becomes 7 and TextBox1_Leave runs. If no rows match, nothing changes.
    ''' </summary>
    Private Sub TextBox8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.Leave
        Try
            Dim myData2 As DataSet = New DataSet

            Dim i_order_count As Integer

            Dim myString1 As String
            Dim myString2 As String

            ' Val keeps only the leading number, so "12abc" gives "12", and text with no leading
            ' digits gives "0".
            myString1 = Val(TextBox8.Text.Trim)
            myString2 = "select * from bond4 where orderz = @orderz "

            Dim mySQLd1 As SqlDataAdapter
            mySQLd1 = New SqlDataAdapter(myString2, CSUD)
            mySQLd1.SelectCommand.Parameters.AddWithValue("@orderz", myString1)
            myData2 = New DataSet
            mySQLd1.Fill(myData2)

            ' The row count minus one is the index of the last row; it is -1 when no rows match,
            ' which skips the update.
            i_order_count = myData2.Tables(0).Rows.Count - 1

            If (i_order_count >= 0) Then
                Dim i_maximum_order_number As Integer = Val(myData2.Tables(0).Rows(i_order_count)("bnumber"))
                ' A bnumber of 0, or one Val cannot read as a number, is shown as 1.
                If (i_maximum_order_number = 0) Then
                    i_maximum_order_number = 1
                End If
                TextBox1.Text = i_maximum_order_number
                TextBox1_Leave(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1901")
        End Try
    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        GroupBox23.Visible = False
    End Sub

    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        ' Each click opens a separate, non-modal Form59.
        Dim f59 As New Form59()
        f59.Show()
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub DataGrid1_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid1.Navigate

    End Sub

    Private Sub GroupBox23_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox23.Enter

    End Sub

    ''' <summary>
    ''' Describes one data field: its database name, display name, delimiter, whether it is a select
    ''' field and a display field, and its column alignment.
    ''' </summary>
    Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public FieldAlignment As System.Windows.Forms.HorizontalAlignment

        Public Sub New(ByVal db_name As String, ByVal display_name As String, ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, ByVal field_alignment As System.Windows.Forms.HorizontalAlignment)
            DbName = db_name
            DisplayName = display_name
            Delimiter = field_delimiter
            IsSelectField = is_select_field
            IsDisplayField = is_display_field
            FieldAlignment = field_alignment
        End Sub
    End Class

    ''' <summary>
    ''' Signature for handlers that receive a form id together with the selected DataRowView.
    ''' </summary>
    Public Delegate Sub RecordSelectedEventHandler(ByVal form_id As String, ByVal data_row_view As System.Data.DataRowView)

End Class
