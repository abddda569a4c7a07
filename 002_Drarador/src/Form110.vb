''' <summary>
''' The real-estate lease contract that the property screens open (Form108, Form154, Form160,
''' Form161, the client relations list) with its number in i_contract. It is the lease contracts
''' screen Form5, which starts on a new contract; a number in i_contract then loads that contract,
''' and i_contract is cleared so the next opening starts new.
''' </summary>
Public Class Form110
    Inherits Form5

    Private Sub Form110_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If i_contract <> "" Then
            ToolStripTextBox1.Text = Val(i_contract)
            lode_b(Val(i_contract))
        End If
        i_contract = ""
    End Sub
End Class
