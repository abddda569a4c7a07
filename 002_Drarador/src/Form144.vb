' Windows form that drives two numbered grids and a photo box. On load it either fires the toolbar
' button handler or loads the record whose number is held in the shared i_contract value, then
' clears that value. After a cell edit or a row removal, each grid's first column is rewritten as
' a one-based row number, using the row index in cr11 or cr12 that the lap_datagridveiw helpers
' leave behind. r_print_photo fetches one stored photo, or a fallback image file, into PictureBox1
' and copies its bytes into the hamzaphp table.
Imports System.Data.SqlClient
Imports System.IO
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form144
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Colour table shared by the renderers of both tool strips.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Adapter, data set and SQL text are overwritten on every r_print_photo call and not kept
    ''' between calls.
    ''' </summary>
    Dim data_adapter4 As SqlDataAdapter
    Dim data_set4 As DataSet
    Dim strSQL4 As String

    ''' <summary>
    ''' Running one-based number written into column 0 of DataGridView1; r1_mii does the same for
    ''' DataGridView2.
    ''' </summary>
    Dim r1_mi As Integer
    Dim r1_mii As Integer

    ''' <summary>
    ''' Gate for both RowsRemoved handlers: renumbering happens only while this equals 1.
    ''' </summary>
    Dim oig As Integer
    ''' <summary>
    ''' Row index read after lap_datagridveiw1 and lap_datagridveiw2 and used as the last row to
    ''' number; cr12 serves DataGridView2.
    ''' </summary>
    Dim cr11 As Integer
    Dim cr12 As Integer
    Dim dooa As Integer

    Private Sub Form144_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

        mt_abd = 2
        ' An empty i_contract runs the toolbar button handler with the load event's arguments;
        ' otherwise its numeric value goes into the text box and into lod_card.
        If i_contract = "" Then
            ToolStripButton1_Click(sender, e)
        Else
            ToolStripTextBox1.Text = Val(i_contract)
            lod_card(Val(i_contract))
        End If
        ' Clearing the shared value means the next load of this form falls back to the button
        ' handler unless the value is set again.
        i_contract = ""

        dooa = 2
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try
            lap_datagridveiw1()
            ' Numbering is one-based, so with cr11 = 3 the row at index 3 gets 4 in its first
            ' column.
            r1_mi = cr11 + 1
            DataGridView1.Item(0, cr11).Value = r1_mi
            cler_datagrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3357")
        End Try
    End Sub

    ''' <summary>
    ''' Removing a row shifts later rows, so the whole column is renumbered from 1 instead of
    ''' patching a single row.
    ''' </summary>
    Private Sub DataGridView1_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        If oig = 1 Then
            Try
                r1_mi = 0
                lap_datagridveiw1()
                ' Rows 0 through cr11 get 1 through cr11 + 1; with cr11 = 2 the three rows read 1,
                ' 2, 3.
                For z5 = 0 To cr11
                    r1_mi = r1_mi + 1
                    DataGridView1.Item(0, z5).Value = r1_mi
                Next
                cler_datagrid()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3358")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same renumbering as for DataGridView1, driven by cr12 and r1_mii.
    ''' </summary>
    Private Sub DataGridView2_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView2.RowsRemoved
        If oig = 1 Then
            Try
                r1_mii = 0
                lap_datagridveiw2()
                For z5 = 0 To cr12
                    r1_mii = r1_mii + 1
                    DataGridView2.Item(0, z5).Value = r1_mii
                Next
                cler_datagrid()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3359")
            End Try
        End If
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' The error is silenced only when the context equals both flags combined; any other
        ' context, including either flag alone, keeps the default throw.
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then e.ThrowException = False
    End Sub

    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then e.ThrowException = False
    End Sub

    ''' <summary>
    ''' Mirrors the DataGridView1 edit handler: the row at index cr12 gets cr12 + 1.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        Try
            lap_datagridveiw2()
            r1_mii = cr12 + 1
            DataGridView2.Item(0, cr12).Value = r1_mii
            cler_datagrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3360")
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing argument is sent as an empty string, so the query still runs and no row can match
    ''' it.
    ''' </summary>
    Public Sub r_print_photo(ByVal r_photo As String)
        Try
            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from drarador_ph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim i As Integer
            ' i is the last row index, so it is 0 only when exactly one row matches the text.
            i = data_set4.Tables(0).Rows.Count - 1

            ' The old image is held so it can be disposed only after the picture box has moved on
            ' to the new one.
            Dim old_img As Image = PictureBox1.Image
            ' With two matches i is 1, and with none it is -1; both cases load the wph.jpg file
            ' from the pp1 folder instead.
            If i = 0 Then
                Dim image_data As Byte() = data_set4.Tables(0).Rows(i)("photo")
                ' The stream is left open because GDI+ needs the source stream for the whole life
                ' of an image made by Image.FromStream.
                Dim image_stream As New System.IO.MemoryStream(image_data)
                PictureBox1.Image = System.Drawing.Image.FromStream(image_stream)
            Else
                PictureBox1.Image = System.Drawing.Image.FromFile(pp1 & "wph.jpg")
            End If
            If old_img IsNot Nothing Then old_img.Dispose()

            Dim mm As New MemoryStream()
            ' Re-encoding in the image's own raw format gives the byte array that is stored,
            ' whichever source it came from.
            PictureBox1.Image.Save(mm, PictureBox1.Image.RawFormat)

            Dim ma As Byte() = mm.ToArray()
            mm.Close()

            ' The connection is opened only for the insert and is closed by the Using block even
            ' if the insert throws.
            Using CN2 As New SqlConnection(CSUD)
            Dim CMD33 As New SqlCommand
            Dim SQL33 As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            CMD33 = New SqlCommand(SQL33, CN2)

            CMD33.Parameters.Add(New SqlParameter("@Photo", System.Data.SqlDbType.Image)).Value = ma
            CN2.Open()
            CMD33.ExecuteNonQuery()
            CN2.Close()
            End Using

        Catch ex As Exception
            ' Any failure in the lookup, image load or insert ends up here, and the picture box
            ' may already show the new image.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3202")
        End Try

    End Sub

End Class
