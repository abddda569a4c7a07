' Sets up the toolbar, list and filter on load, then builds the pdk image path next to the
' assembly.
Imports System.Drawing.Imaging
Imports Drarador.Module1
Partial Public Class Form87
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()

    End Sub

    Private Sub Form87_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(Me.mnuColoring)
        Me.ToolStripLabel1.Text = comp_name
        ToolStripButton1_Click(sender, e)
        lod_c1()
        ComboBox2.Text = "عرض الكل"
        pdk = System.Reflection.Assembly.GetExecutingAssembly().Location
        ' Cuts the last 11 characters off the assembly path before "dp1.png" is appended; a path
        ' shorter than 11 characters throws.
        pdk = pdk.Substring(0, pdk.Length() - 11)
        pdk = pdk & "dp1.png"
    End Sub

End Class
