' Looks up a stored code for an item name and unit from treetable1, and asks for confirmation
' before a row of DataGridView1 is deleted. Brcod runs a parameterised query, then picks a code
' column from the single matching row by which of its three unit columns equals the given unit.
' Both routines show any exception in a message box instead of passing it on.
Imports System.Data.SqlClient
Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------------------------
    Public Function Brcod(ByVal t1 As String, ByVal t2 As String)
        Try
            'find code
            strSQL1 = "select * from treetable1 where mchek = 1 and mname = @mname "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            ' A Nothing name is sent as an empty string.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mname", If(t1, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            Dim bb1 As String
            ' kk1 is zero only when exactly one row matches; with no match or several matches bb1
            ' is never assigned and Nothing is returned.
            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                If t2 = data_row1.Item("unite1") Then
                    bb1 = data_row1.Item("mnumber")
                ElseIf t2 = data_row1.Item("unite2") Then
                    bb1 = data_row1.Item("trem10")
                    If bb1 = "" Then
                        bb1 = data_row1.Item("mnumber")
                    End If
                ElseIf t2 = data_row1.Item("unite3") Then
                    bb1 = data_row1.Item("trem11")
                    If bb1 = "" Then
                        bb1 = data_row1.Item("mnumber")
                    End If
                Else
                    bb1 = data_row1.Item("mnumber")
                End If
            End If
            Return bb1
        Catch ex As Exception
            ' After the message the function returns Nothing.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1171")
        End Try
    End Function
    '-----------------------------------------------------------------------------------------------------------
    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                Dim qq As DialogResult
                qq = MessageBox.Show("really delete row?", "Confirm", MessageBoxButtons.OKCancel)
                ' Marking the key handled on Cancel stops the grid's own Delete handling, so the
                ' row stays; OK lets the deletion go ahead.
                If qq = DialogResult.Cancel Then
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1172")
        End Try
    End Sub

End Class
'-----------------------------------------------------------------------------------------------------
'-----------------------------------------------------------------------------------------------------
'-----------------------------------------------------------------------------------------------------
'-----------------------------------------------------------------------------------------------------
