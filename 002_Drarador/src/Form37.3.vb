' When TextBox27 or TextBox29 changes, the four entry boxes are summed into Label91. Label92 gets
' that total minus the value in Label13. Both results are then copied into TextBox5 and Label20.
' The two handlers hold identical code, so editing either box recomputes everything.
Partial Public Class Form37
    Inherits System.Windows.Forms.Form

#Region " CALCULAR "

    Private Sub TextBox27_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox27.TextChanged
        ' An empty or unparsable box makes CDec throw, and the empty Catch then leaves every
        ' output at its previous value.
        Try
            Dim ent100 As Decimal = CDec(Me.TextBox22.Text.Trim)
            Dim ent50 As Decimal = CDec(Me.TextBox25.Text.Trim)
            Dim ent20 As Decimal = CDec(Me.TextBox27.Text.Trim)
            Dim ent10 As Decimal = CDec(Me.TextBox29.Text.Trim)
            Dim total As Decimal = ent100 + ent50 + ent20 + ent10
            Me.Label91.Text = total
            ' Val reads the total back as a Double: a total of 170 with Label13 at "120" gives 50.
            Me.Label92.Text = Val(Me.Label91.Text) - Val(CDbl(Label13.Text))
            Me.TextBox5.Text = Val(Me.Label91.Text)
            Me.Label20.Text = Val(Me.Label92.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This repeats TextBox27's handler line for line, so any change there must be copied here.
    ''' </summary>
    Private Sub TextBox29_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox29.TextChanged
        Try
            Dim ent100 As Decimal = CDec(Me.TextBox22.Text.Trim)
            Dim ent50 As Decimal = CDec(Me.TextBox25.Text.Trim)
            Dim ent20 As Decimal = CDec(Me.TextBox27.Text.Trim)
            Dim ent10 As Decimal = CDec(Me.TextBox29.Text.Trim)
            Dim total As Decimal = ent100 + ent50 + ent20 + ent10
            Me.Label91.Text = total
            Me.Label92.Text = Val(Me.Label91.Text) - Val(CDbl(Label13.Text))
            Me.TextBox5.Text = Val(Me.Label91.Text)
            Me.Label20.Text = Val(Me.Label92.Text)
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
