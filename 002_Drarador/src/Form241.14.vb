' Holds part of a form's logic: a lookup that picks an item code by unit of measure, a totals
' recalculation that writes into labels, and handlers that store a search mode and rerun
' Process2_Exited. Brcod and the radio handlers share form-level state (data_adapter1, data_set1,
' data_row1, kk1, serch1, Form_Load241). Tut reads amounts from labels and text boxes and writes
' results into other labels, with Label34 copied into TextBox17. Errors are caught and shown in a
' message box rather than raised.
Imports System
Imports System.Data
Imports System.Data.DataTable
Imports System.Data.DataSet
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
#Disable Warning BC42358
#Disable Warning BC42358
Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Returns the code for item t1 sold in unit t2, read from the one flagged row in treetable1
    ''' whose mname matches; it returns Nothing when an error was shown.
    ''' </summary>
    Public Function Brcod(ByVal t1 As String, ByVal t2 As String)
        Dim tt As String
        Try

            strSQL1 = "select * from treetable1 where mchek = 1 and mname = @mname "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            ' A Nothing name is sent as an empty string, so the parameter always has a value.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mname", If(t1, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            ' kk1 is the last row index, so it is 0 only when exactly one row matched; zero rows
            ' give -1.
            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' With no match or several matches the function leaves early and returns Nothing.
            If Not kk1 = 0 Then
                Exit Function
            End If

            data_row1 = data_set1.Tables(0).Rows(kk1)

            ' Each unit has its own code column; a matching unit whose code is empty falls back to
            ' mnumber, as does a unit matching none of the three. For example, t2 equal to unite2
            ' with trem10 empty returns mnumber.
            If t2 = data_row1("unite1") Then
                tt = data_row1("mnumber")

            ElseIf t2 = data_row1("unite2") Then
                tt = data_row1("trem10")
                If tt = "" Then
                    tt = data_row1("mnumber")
                End If

            ElseIf t2 = data_row1("unite3") Then
                tt = data_row1("trem11")
                If tt = "" Then
                    tt = data_row1("mnumber")
                End If
            Else
                tt = data_row1("mnumber")
            End If

            Return tt

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5254")
        End Try
    End Function

    Sub Tut()
        Try
            Dim etot As Decimal
            Dim FtotalNew As Decimal
            ' Val reads the leading number of the text, so blank or non-numeric text counts as 0.
            Label14.Text = (Val(Label22.Text) - Val(Label23.Text))
            If RadioButton1.Checked = True Then
                ' RadioButton1 adds TextBox6 to Label23; RadioButton3 also adds Label33 times
                ' TextBox18 percent. With Label33 50, TextBox18 10, Label23 20 and TextBox6 3,
                ' etot is 5 + 23 = 28.
                etot = Val(Label23.Text) + Val(TextBox6.Text)
            ElseIf RadioButton3.Checked = True Then
                etot = ((Val(Label33.Text) * Val(TextBox18.Text)) / 100) + (Val(Label23.Text) + Val(TextBox6.Text))
            End If
            ' Formatting with countn and converting back to a number rounds the shown value.
            Label2.Text = CDbl(etot.ToString(countn))
            Dim total As Decimal
            total = Val(Label16.Text)


            ' Continuing the example, Label22 100 gives Label14 80, and Label16 10 gives Label24
            ' 90 and Label34 87.
            Label24.Text = (Val(Label14.Text) + Val(Label16.Text))
            FtotalNew = Val(Label24.Text) - Val(TextBox6.Text.Trim)
            Label34.Text = CDbl(FtotalNew.ToString(countn))
            dooooo = 2
            TextBox17.Text = Label34.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5255")
        End Try
    End Sub

    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        ' Any change in TextBox10 reruns Process2_Exited.
        Process2_Exited(sender, e)
    End Sub

    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged
        ' All three handlers run the same code, saving whichever button is checked; nothing is
        ' saved or rerun while Form_Load241 is 1.
        If Form_Load241 <> 1 Then
            If RadioButton6.Checked Then
                ' The mode is kept under Drarador/ranom/flat55 as 1, 2 or 3 so it can be read back
                ' later.
                SaveSetting("Drarador", "ranom", "flat55", 1)
                ' serch1 holds the same mode as text.
                serch1 = "1"
            ElseIf RadioButton7.Checked Then
                SaveSetting("Drarador", "ranom", "flat55", 2)
                serch1 = "2"
            ElseIf RadioButton8.Checked Then
                SaveSetting("Drarador", "ranom", "flat55", 3)
                serch1 = "3"
            End If
            Process2_Exited(sender, e)
        End If
    End Sub

    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged
        If Form_Load241 <> 1 Then
            If RadioButton6.Checked Then
                SaveSetting("Drarador", "ranom", "flat55", 1)
                serch1 = "1"
            ElseIf RadioButton7.Checked Then
                SaveSetting("Drarador", "ranom", "flat55", 2)
                serch1 = "2"
            ElseIf RadioButton8.Checked Then
                SaveSetting("Drarador", "ranom", "flat55", 3)
                serch1 = "3"
            End If
            Process2_Exited(sender, e)
        End If
    End Sub

    Private Sub RadioButton8_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton8.CheckedChanged
        If Form_Load241 <> 1 Then
            If RadioButton6.Checked Then
                SaveSetting("Drarador", "ranom", "flat55", 1)
                serch1 = "1"
            ElseIf RadioButton7.Checked Then
                SaveSetting("Drarador", "ranom", "flat55", 2)
                serch1 = "2"
            ElseIf RadioButton8.Checked Then
                SaveSetting("Drarador", "ranom", "flat55", 3)
                serch1 = "3"
            End If
            Process2_Exited(sender, e)
        End If
    End Sub

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
End Class
