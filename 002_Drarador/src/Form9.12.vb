' Handles part of Form9's user interface. Buttons forward their Click, Enter and Leave events to
' label handlers, so keyboard focus gives the same bold-and-underline hover look as the mouse, and
' then restores it. Label clicks switch group boxes, open other forms or hide drop-down lists.
' TextBox8 and MenuItem9 read table bond4, put a bnumber into TextBox1 and then run
' TextBox1_Leave. MenuItem9 does this at each change of positive bnumber and follows with
' Label55_Click when DataGrid1 holds data.
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports Drarador.Messagingtoolkit.qrcode

Imports System.Management
Imports System.Transactions
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel
Imports zxing
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Drawing.Drawing2D

Imports System.Drawing.Text

Partial Public Class Form9
    Inherits System.Windows.Forms.Form


    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click

        Label35_Click(sender, e)
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click


        Label36_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Focus entering the button runs Label1_MouseMove and then Label35_MouseMove, so keyboard
    ''' focus triggers the hover handlers too; Nothing is passed because there is no mouse position.
    ''' </summary>
    Private Sub Button17_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button17.Enter
        Label1_MouseMove(sender, Nothing)

        Label35_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Leaving focus runs only Label1_MouseMove, not the Label35 handler.
    ''' </summary>
    Private Sub Button17_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button17.Leave


        Label1_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button18_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button18.Enter
        Label1_MouseMove(sender, Nothing)

        Label36_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button18_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button18.Leave


        Label1_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click

        Label75_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Focus on Button19 bolds and underlines Label75, and leaving it runs Label76_MouseMove, which
    ''' sets Label75 back to its regular font.
    ''' </summary>
    Private Sub Button19_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button19.Enter
        Label75_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button19_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button19.Leave

        Label76_MouseMove(sender, Nothing)
    End Sub

    Private Sub Label75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label75.Click


        ' Opens a new Form72 and then closes this form, unlike Button51, which opens Form59 and
        ' leaves this form open.
        Dim x As New Form72
        x.Show()
        Me.Close()
    End Sub

    Private Sub Label75_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label75.MouseMove
        ' Each hover assigns a new 14-point Font. Label76's handler sets the regular style back,
        ' so the two handlers act as hover on and off for Label75.
        Label75.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub
    Private Sub Label76_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label76.MouseMove
        Label75.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)

    End Sub

    Private Sub Label81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label81.Click


        GroupBox11.Visible = False
    End Sub
    Private Sub Label81_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label81.MouseMove

        Label81.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' Hovering Label82 resets Label81. This is the off half of the pair that Button20's Enter and
    ''' Leave handlers use.
    ''' </summary>
    Private Sub Label82_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label82.MouseMove
        Label81.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)

    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Label81_Click(sender, e)
    End Sub

    Private Sub Button20_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button20.Enter
        Label81_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button20_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button20.Leave
        Label82_MouseMove(sender, Nothing)

    End Sub

    ''' <summary>
    ''' Buttons 21 and 22 stand in for Label84 and Label85 when used from the keyboard.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Label84_Click(sender, e)

    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Label85_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Label86_MouseMove clears both Label84 and Label85 before Label84 is highlighted.
    ''' Label84_MouseMove does the same first, so at most one of the two looks active.
    ''' </summary>
    Private Sub Button21_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Enter
        Label86_MouseMove(sender, Nothing)

        Label84_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button21_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Leave
        Label86_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button22_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Enter
        Label86_MouseMove(sender, Nothing)

        Label85_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button22_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Leave
        Label86_MouseMove(sender, Nothing)

    End Sub
    ''' <summary>
    ''' Takes one answer in GroupBox12: it resets the hover fonts, replaces GroupBox12 with
    ''' GroupBox2 brought to the front, and carries TextBox3's text into TextBox4.
    ''' </summary>
    Private Sub Label84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label84.Click

        Label86_MouseMove(sender, Nothing)

        GroupBox12.Visible = False
        GroupBox2.Visible = True
        GroupBox2.BringToFront()
        TextBox4.Text = TextBox3.Text
    End Sub

    ''' <summary>
    ''' Takes the other answer in GroupBox12: it hides the box, resets acount_exist1 to 0 and
    ''' empties TextBox2, putting the cursor back there for a new entry.
    ''' </summary>
    Private Sub Label85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label85.Click
        Label86_MouseMove(sender, Nothing)

        GroupBox12.Visible = False
        acount_exist1 = 0
        TextBox2.Text = ""
        TextBox2.Focus()

    End Sub
    Private Sub Label84_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label84.MouseMove
        ' Passes e on, while the button handlers pass Nothing; Label86_MouseMove does not read it.
        Label86_MouseMove(sender, e)
        Label84.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub
    Private Sub Label85_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label85.MouseMove
        Label86_MouseMove(sender, e)
        Label85.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub
    Private Sub Label86_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label86.MouseMove
        Label84.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
        Label85.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)

    End Sub
    ''' <summary>
    ''' Shared by many labels. Label23 is also in Label43_Click's list, so clicking it clears and
    ''' hides both ListBox2 and ListBox3.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click, Label18.Click, Label12.Click, Label11.Click, Label10.Click, Label9.Click, Label8.Click, Label6.Click, Label5.Click, Label4.Click, Label3.Click, Label23.Click, Label207.Click, Label78.Click, Label79.Click
        ListBox2.Items.Clear()
        ListBox2.Visible = False
    End Sub


    ''' <summary>
    ''' A click on the form's own surface closes ListBox2 the same way.
    ''' </summary>
    Private Sub Form9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        ListBox2.Items.Clear()

        ListBox2.Visible = False
    End Sub

    Private Sub Label43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click, Label40.Click, Label41.Click, Label42.Click, Label43.Click, Label2.Click, Label28.Click, Label83.Click
        ListBox3.Items.Clear()
        ListBox3.Visible = False
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Label48_Click(sender, e)

    End Sub

    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        Try

            ' Only Enter (character 13) starts the lookup; other keys are left to the text box.
            If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then

                TextBox8_Leave(sender, e)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1903")
        End Try
    End Sub

    Private Sub TextBox8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.Leave
        Try
            Dim ds As New DataSet
            Dim orderz As String
            Dim bnumber As Integer


            ' Val keeps the leading number and the result is stored as text, so "12abc" becomes
            ' "12" and an empty box becomes "0".
            orderz = Val(TextBox8.Text.Trim)

            Dim sSql As String = "select * from bond4 where orderz = @orderz "

            ' The order number is sent as a parameter, not joined into the SQL text.
            Dim ad As New SqlDataAdapter(sSql, CSUD)
            ad.SelectCommand.Parameters.AddWithValue("@orderz", orderz)
            ds = New DataSet
            ad.Fill(ds)

            ' r is the index of the last matching row. A value of -1 means no match, and TextBox1
            ' is then left as it was.
            Dim r As Integer = ds.Tables(0).Rows.Count - 1
            If r >= 0 Then
                ' Only the last returned row counts. A bnumber of 0, or a non-numeric value that
                ' Val reads as 0, is shown as 1.
                bnumber = Val(ds.Tables(0).Rows(r).Item("bnumber"))
                If bnumber = 0 Then
                    bnumber = 1
                End If
                TextBox1.Text = bnumber
                ' TextBox1_Leave runs at once with the new value, as if the user had left the box
                ' by hand.
                TextBox1_Leave(sender, e)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1901")
        End Try
    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        GroupBox23.Visible = False
    End Sub

    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        Dim x As New Form59
        x.Show()
    End Sub

    ''' <summary>
    ''' Walks bond4 sorted by bnumber. At each change of positive bnumber it loads the value into
    ''' TextBox1, runs TextBox1_Leave and, when DataGrid1's first cell is not empty, calls
    ''' Label55_Click. Example: bnumbers 0, 1, 1, 2 skip row 0, handle 1 at row 1, skip row 2 and
    ''' handle 2 at row 3.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click

        Try

            Dim bnumber As Integer
            Dim bnumberz As Integer


            ' strSQL35, data_adapter35, data_set35, data_row35 and kk35 are shared variables, so
            ' each run overwrites what they held.
            strSQL35 = "select * from bond4 order by bnumber"
            data_adapter35 = New System.Data.SqlClient.SqlDataAdapter(strSQL35, Drarador.Module1.CSUD)
            data_set35 = New System.Data.DataSet
            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1


            If kk35 >= 0 Then
                For r As Integer = 0 To kk35

                    data_row35 = data_set35.Tables(0).Rows.Item(r)


                    bnumber = Val(data_row35.Item("bnumber"))


                    If bnumber > 0 Then

                        ' Row 0 sets the tracker only when its bnumber is positive; otherwise
                        ' bnumberz stays 0. Later rows run only when the value differs from the
                        ' last one handled, which relies on the sort keeping equal bnumbers
                        ' together.
                        If r = 0 Then
                            bnumberz = bnumber


                            TextBox1.Text = bnumberz
                            TextBox1_Leave(sender, e)
                            If DataGrid1.Item(0, 0).ToString <> "" Then

                                Label55_Click(sender, e)

                            End If
                        ElseIf bnumber <> bnumberz Then
                            bnumberz = bnumber


                            TextBox1.Text = bnumberz
                            TextBox1_Leave(sender, e)
                            If DataGrid1.Item(0, 0).ToString <> "" Then

                                Label55_Click(sender, e)

                            End If
                        End If

                    End If

                Next

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1872")
        End Try
    End Sub

    ''' <summary>
    ''' Holds how one database column is named, labelled, delimited, flagged for selecting and
    ''' displaying, and aligned. The constructor copies its six arguments in that order.
    ''' </summary>
    Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public FieldAlignment As HorizontalAlignment

        Public Sub New(ByVal db_name As String, ByVal display_name As String, ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, ByVal field_alignment As HorizontalAlignment)
            DbName = db_name
            DisplayName = display_name
            Delimiter = field_delimiter
            IsSelectField = is_select_field
            IsDisplayField = is_display_field
            FieldAlignment = field_alignment
        End Sub
    End Class

    ''' <summary>
    ''' Signature for handlers that receive a form id string and the chosen DataRowView.
    ''' </summary>
    Public Delegate Sub RecordSelectedEventHandler(ByVal form_id As String, ByVal data_row_view As DataRowView)

End Class
