' Declares the form's controls as WithEvents fields and closes the form when ToolStripButton11 is
' clicked. Because each field is WithEvents, any handler with a Handles clause follows whatever
' control object is currently assigned to that field. Being Partial, the class merges with any
' other declaration of Form213 into one type, and all of them share these fields. Controls must be
' assigned to their fields before their events can reach any handler.
Partial Public Class Form213
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigning a new control to a WithEvents field moves its Handles handlers from the old object
    ''' to the new one, and a field left Nothing raises no events.
    ''' </summary>
    Friend WithEvents Label11 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    ''' <summary>
    ''' A ColumnHeader only describes a column, and its header text shows only while the ListView is
    ''' in Details view.
    ''' </summary>
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ListView2 As ListView
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents Label38 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents Label28 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label29 As Label
    ''' <summary>
    ''' Check box columns hold Boolean or tri-state cell values, while text columns show any cell
    ''' value as text.
    ''' </summary>
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As DataGridViewCheckBoxColumn
    Friend WithEvents Column4 As DataGridViewCheckBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewCheckBoxColumn
    Friend WithEvents Column12 As DataGridViewCheckBoxColumn
    Friend WithEvents Column13 As DataGridViewCheckBoxColumn
    Friend WithEvents Column14 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents Label53 As Label
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents Label54 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents Label56 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label52 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label62 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label66 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label63 As Label

    ''' <summary>
    ''' Close first raises FormClosing, which a handler may cancel. On a form shown with ShowDialog,
    ''' Close only hides the form, and ShowDialog returns Cancel unless another result was set.
    ''' Otherwise the form is disposed.
    ''' </summary>
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub

End Class
