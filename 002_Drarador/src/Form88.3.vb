' Form that, on load, styles its tool strip, builds a long digit string in memory, fills two combo
' boxes from the qq2 table, runs the ToolStripButton1 click handler once, resets dao and maximizes
' itself. Two routines, lode_city and lod_q1, run the same query (rows with taa12 = 1, sorted by
' taa01) and add each taa01 value to ComboBox5 and ComboBox6. Each routine has its own adapter,
' row, counter and SQL field, so neither overwrites the other's state. Database or conversion
' errors are caught and shown in a message box with a routine-specific caption, so loading
' continues with whatever items were already added.
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents TextBox154 As System.Windows.Forms.TextBox
    Friend WithEvents Label208 As System.Windows.Forms.Label
    Friend WithEvents TextBox155 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox156 As System.Windows.Forms.TextBox
    Friend WithEvents Label209 As System.Windows.Forms.Label
    Friend WithEvents Label210 As System.Windows.Forms.Label
    Friend WithEvents Label211 As System.Windows.Forms.Label
    Friend WithEvents TextBox160 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox161 As System.Windows.Forms.TextBox
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents Label213 As System.Windows.Forms.Label
    Friend WithEvents TextBox163 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox164 As System.Windows.Forms.TextBox
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents TextBox166 As System.Windows.Forms.TextBox
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents TextBox167 As System.Windows.Forms.TextBox
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents Label223 As System.Windows.Forms.Label
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents Label225 As System.Windows.Forms.Label
    Friend WithEvents Label226 As System.Windows.Forms.Label
    Friend WithEvents Label229 As System.Windows.Forms.Label
    Friend WithEvents Label230 As System.Windows.Forms.Label
    Friend WithEvents TextBox169 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox175 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox171 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox170 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox176 As System.Windows.Forms.TextBox
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox184 As System.Windows.Forms.TextBox
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader

    ''' <summary>
    ''' The fields ending in 3 are used only by lode_city and those ending in 1 only by lod_q1, so
    ''' the two loaders never share adapter, row, counter or query state.
    ''' </summary>
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_row3 As DataRow
    Dim data_row1 As DataRow
    ''' <summary>
    ''' Holds the last row index (row count minus one), not the count itself, so a loop from 0 to
    ''' this value visits every row.
    ''' </summary>
    Dim kk3 As Integer
    Dim kk1 As Integer
    Dim strSQL3 As String
    Dim strSQL1 As String
    ''' <summary>
    ''' Holds the current taa01 value after conversion to String in lod_q1, so the combo boxes there
    ''' receive strings rather than raw field objects.
    ''' </summary>
    Dim nnc As String
    ''' <summary>
    ''' Closes the form directly; nothing on this form is saved first.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Starts as Nothing; VB string concatenation treats Nothing as an empty string, so the first
    ''' += in Form88_Load yields just the first block.
    ''' </summary>
    Dim HDateSequence As String
    Private Sub Form88_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ToolStripProfessionalRenderer takes a color table, so mnuColoring must supply the colors
        ' the tool strip is painted with.
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStripLabel1.Text = comp_name
        ' Each append adds one fixed 12-character block of 0s and 1s, and the blocks are joined in
        ' the order written, so a block's position in the final string is its index times 12.
        ' Inserting, removing or reordering any line shifts every later block and changes what any
        ' index-based reader of HDateSequence finds.
        HDateSequence += "111010010011"
        HDateSequence += "011101001001"
        HDateSequence += "011101100100"
        HDateSequence += "101101101010"
        HDateSequence += "010101110101"
        HDateSequence += "010010110110"
        HDateSequence += "101001010110"
        HDateSequence += "101101001010"
        HDateSequence += "110110100100"
        HDateSequence += "110111010010"

        HDateSequence += "010111011001"
        HDateSequence += "001011011100"
        HDateSequence += "100101011101"
        HDateSequence += "010010101101"
        HDateSequence += "101001010101"
        HDateSequence += "101101001010"
        HDateSequence += "101101101001"
        HDateSequence += "010101110100"
        HDateSequence += "100101110110"
        HDateSequence += "010010110111"


        HDateSequence += "001001010111"
        HDateSequence += "010100101011"
        HDateSequence += "011010010101"
        HDateSequence += "011011001010"
        HDateSequence += "101011010101"
        HDateSequence += "010101011011"
        HDateSequence += "001001011101"
        HDateSequence += "100100101101"
        HDateSequence += "110010010101"
        HDateSequence += "110101001010"

        HDateSequence += "111010100101"
        HDateSequence += "011011010010"
        HDateSequence += "101011010101"
        HDateSequence += "010101011010"
        HDateSequence += "101010101011"
        HDateSequence += "010101001011"
        HDateSequence += "011010100101"
        HDateSequence += "011101010010"
        HDateSequence += "101110101001"
        HDateSequence += "001101110100"

        HDateSequence += "101010110110"
        HDateSequence += "010101010110"
        HDateSequence += "101010101010"
        HDateSequence += "110101010010"
        HDateSequence += "110110101001"
        HDateSequence += "010111010100"
        HDateSequence += "101011101010"
        HDateSequence += "010011011101"
        HDateSequence += "001001101110"
        HDateSequence += "100100101110"

        HDateSequence += "101010100110"
        HDateSequence += "110101010100"
        HDateSequence += "110110101010"
        HDateSequence += "010110110101"
        HDateSequence += "001010110110"
        HDateSequence += "100100110111"
        HDateSequence += "010010011011"
        HDateSequence += "101001001011"
        HDateSequence += "101100100101"
        HDateSequence += "101101010100"

        HDateSequence += "101101101010"
        HDateSequence += "010101101101"
        HDateSequence += "010010101101"
        HDateSequence += "101001010101"
        HDateSequence += "110100100101"
        HDateSequence += "111010010010"
        HDateSequence += "111011001001"
        HDateSequence += "011011010100"
        HDateSequence += "101011101010"
        HDateSequence += "010101101011"

        HDateSequence += "010010101011"
        HDateSequence += "011010010101"
        HDateSequence += "101101001001"
        HDateSequence += "101110100100"
        HDateSequence += "101110110010"
        HDateSequence += "010110110101"
        HDateSequence += "001010111010"
        HDateSequence += "100101011011"
        HDateSequence += "010010101011"
        HDateSequence += "010101010101"

        HDateSequence += "011010110010"
        HDateSequence += "011011011001"
        HDateSequence += "001011101100"
        HDateSequence += "100101101110"
        HDateSequence += "010010101110"
        HDateSequence += "101001010110"
        HDateSequence += "110100101010"
        HDateSequence += "110101010101"
        HDateSequence += "010110101010"
        HDateSequence += "101010110101"

        HDateSequence += "010010111011"
        HDateSequence += "001001011011"
        HDateSequence += "100100101011"
        HDateSequence += "101010010101"
        HDateSequence += "101101001010"
        HDateSequence += "101110100101"
        HDateSequence += "010110101010"
        HDateSequence += "101010110101"
        HDateSequence += "010101010110"
        HDateSequence += "101010010110"

        HDateSequence += "110101001010"
        HDateSequence += "111010100101"
        HDateSequence += "011101010010"
        HDateSequence += "011011101001"
        HDateSequence += "001101101010"
        HDateSequence += "101010101101"
        HDateSequence += "010101010101"
        HDateSequence += "101010100101"
        HDateSequence += "101101010010"
        HDateSequence += "101110101001"

        HDateSequence += "010110110100"
        HDateSequence += "100110111010"
        HDateSequence += "010011011011"
        HDateSequence += "001001011101"
        HDateSequence += "010100101101"
        HDateSequence += "101010100101"
        HDateSequence += "101011010100"
        HDateSequence += "101011101010"
        HDateSequence += "010101101101"
        HDateSequence += "010010111101"

        HDateSequence += "001000111101"
        HDateSequence += "100100011101"
        HDateSequence += "101010010101"
        HDateSequence += "101101001010"
        HDateSequence += "101101011010"
        HDateSequence += "010101101101"
        HDateSequence += "001010110110"
        HDateSequence += "100100111011"
        HDateSequence += "010010011011"
        HDateSequence += "011001010101"

        HDateSequence += "011010101001"
        HDateSequence += "011101010100"
        HDateSequence += "101101101010"
        HDateSequence += "010101101100"
        HDateSequence += "101010101101"
        HDateSequence += "010101010101"
        HDateSequence += "101100101001"
        HDateSequence += "101110010010"
        HDateSequence += "101110101001"
        HDateSequence += "010111010100"

        HDateSequence += "101011011010"
        HDateSequence += "010101011010"
        HDateSequence += "101010101011"
        HDateSequence += "010110010101"
        HDateSequence += "011101001001"
        HDateSequence += "011101100100"
        HDateSequence += "101110101010"
        HDateSequence += "010110110101"
        HDateSequence += "001010110110"
        HDateSequence += "101001010110"
        ' The city combo boxes are filled before the ToolStripButton1 handler runs, so that
        ' handler can already find items in ComboBox5 and ComboBox6.
        lode_city()
        ' Calls the click handler as an ordinary method, passing the Load event's sender and
        ' arguments rather than a real button click.
        ToolStripButton1_Click(sender, e)
        ' Set after the handler call, so dao is 0 once loading ends, whatever the handler left in
        ' it.
        dao = 0
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Clears four combo boxes but refills only ComboBox5 and ComboBox6 from qq2, so ComboBox7 and
    ''' ComboBox8 are left empty after this runs.
    ''' </summary>
    Sub lod_q1()
        Try
            ComboBox6.Items.Clear()
            ComboBox5.Items.Clear()
            ComboBox7.Items.Clear()
            ComboBox8.Items.Clear()
            ' Only rows whose taa12 equals 1 are listed, and ordering by taa01 in the query gives
            ' the combo boxes their display order, since Items.Add just appends.
            strSQL1 = "select * from qq2 where taa12 = 1 order by taa01"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' For 3 returned rows this is 2, and the loop runs for i = 0, 1, 2. For an empty table
            ' it is -1, so the loop body never runs and the combo boxes stay empty after the Clear
            ' calls.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ' The assignment converts the field to String; a null taa01 makes the conversion
                ' throw, which jumps to the Catch with any earlier rows already added.
                nnc = data_row1.Item("taa01")
                ComboBox5.Items.Add(nnc)
                ' The same value goes into both combo boxes, so their item lists match index for
                ' index.
                ComboBox6.Items.Add(nnc)
            Next
        Catch ex As Exception
            ' The message caption tells this routine's failures apart from the same failure in
            ' lode_city, which uses a different code.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2293")
        End Try
    End Sub
    ''' <summary>
    ''' Works like lod_q1 but leaves ComboBox7 and ComboBox8 untouched and adds the raw taa01 field
    ''' object instead of a converted string.
    ''' </summary>
    Sub lode_city()
        Try
            ' Clearing first means repeated calls replace the lists instead of appending
            ' duplicates.
            ComboBox5.Items.Clear()
            ComboBox6.Items.Clear()
            strSQL3 = "select * from qq2 where taa12 = 1 order by taa01"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' Same last-index convention as in lod_q1: -1 for no rows, so the loop is skipped.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                ' The field object is added as is, so the displayed text is whatever that object's
                ' ToString returns.
                ComboBox5.Items.Add(data_row3.Item("taa01"))
                ComboBox6.Items.Add(data_row3.Item("taa01"))
            Next
        Catch ex As Exception
            ' A failure here leaves any items added before it in place, and the form goes on
            ' loading, because the error is only reported, not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2526")
        End Try
    End Sub
End Class
