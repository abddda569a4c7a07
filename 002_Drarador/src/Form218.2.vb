Imports System.Data.SqlClient
Partial Public Class Form218
    Inherits System.Windows.Forms.Form

    Private Sub Form218_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

        If number111 = 0 Then
            ToolStripButton1_Click(sender, e)
        Else
            lode_b(number111)
        End If

    End Sub
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try

            doo1 = 1
            ToolStripLabel4.Text = user_name
            ' The last row in taa01 order supplies the next number. Val turns its text into a
            ' number, so a last taa01 of "41" proposes 42, and text that does not start with
            ' digits gives 0 and proposes 1.
            strSQL1 = "select * from drarador015 order by taa01 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet : data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            Dim n, m, s, l, h As Integer
            Dim p1, p2, p3, p4, p5 As String
            ' kk1 is -1 when drarador015 is empty. The number then starts at 1 and the account
            ' defaults are blank.
            If kk1 >= 0 Then

                data_row1 = data_set1.Tables(0).Rows(kk1)
                n = Val(data_row1.Item("taa01"))
                n = n + 1

                ' The five account defaults are copied from that last row. A DBNull in any of
                ' these columns fails the conversion to String, and the Catch below shows the
                ' message with the form only partly reset.
                p1 = data_row1.Item("taa25")
                p2 = data_row1.Item("taa26")
                p5 = data_row1.Item("taa30")
                p3 = data_row1.Item("taa27")
                p4 = data_row1.Item("taa33")
            Else

                n = 1
                p1 = "" : p2 = "" : p5 = "" : p3 = "" : p4 = ""

            End If
            ToolStripTextBox1.Text = n
            ' bba holds the proposed number as an Integer, converted back from the box text.
            bba = ToolStripTextBox1.Text
            boi = "n"
            ToolStripLabel5.Visible = False
            DateTimePicker1.Value = Now
            TextBox13.Text = ""
            TextBox1.Text = "" : TextBox2.Text = "" : TextBox3.Text = "" : TextBox4.Text = ""
            TextBox5.Text = "" : TextBox6.Text = "" : TextBox7.Text = ""

            ' Each list below is filled with the distinct values of one column. The query sorts by
            ' that column, so equal values sit next to each other and comparing with the previous
            ' row adds each value once; for example A, A, B adds A and B. Without the ORDER BY,
            ' repeated values would be added again.
            ComboBox5.Items.Clear()
            strSQL2 = "select * from drarador015 order by taa11"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet : data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For m = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(m)
                ' Row 0 resets r1_n2, so the value left in the shared r1_n1 and r1_n2 fields by
                ' the previous list has no effect. An empty table skips the loop because kk2 is
                ' -1.
                If m = 0 Then
                    r1_n1 = data_row2.Item("taa11")
                    ComboBox5.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2.Item("taa11")
                    If r1_n1 <> r1_n2 Then
                        ComboBox5.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox5.Text = ""

            ' ComboBox6 is only emptied here and gets no items.
            ComboBox6.Items.Clear()
            ComboBox6.Text = ""

            ComboBox7.Items.Clear()
            strSQL2 = "select * from drarador015 order by taa13"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet : data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For s = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(s)
                If s = 0 Then
                    r1_n1 = data_row2.Item("taa13")
                    ComboBox7.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2.Item("taa13")
                    If r1_n1 <> r1_n2 Then
                        ComboBox7.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox7.Text = ""

            ComboBox9.Items.Clear()
            strSQL2 = "select * from drarador015 order by taa14"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet : data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For l = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(l)
                If l = 0 Then
                    r1_n1 = data_row2.Item("taa14")
                    ComboBox9.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2.Item("taa14")
                    If r1_n1 <> r1_n2 Then
                        ComboBox9.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox9.Text = ""

            ComboBox8.Items.Clear()
            strSQL2 = "select * from drarador015 order by taa15"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet : data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For h = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(h)
                If h = 0 Then
                    r1_n1 = data_row2.Item("taa15")
                    ComboBox8.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2.Item("taa15")
                    If r1_n1 <> r1_n2 Then
                        ComboBox8.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox8.Text = ""

            TextBox8.Text = "0" : TextBox9.Text = "0"
            TextBox12.Text = "0" : TextBox10.Text = "0"
            Label22.Text = "0" : TextBox15.Text = "0" : Label31.Text = "0"

            ' The grid always starts with 51 blank rows (0 to 50). Colouring and numbering run
            ' afterwards because they only touch rows that already exist.
            TextBox11.Text = "" : DataGridView1.Rows.Clear()
            For i = 0 To 50
                DataGridView1.Rows.Add()
            Next
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

            ComboBox1.Items.Clear() : ComboBox2.Items.Clear() : ComboBox3.Items.Clear()
            ComboBox4.Items.Clear() : ComboBox10.Items.Clear()
            ' Only treetable rows with cchek = 0 are listed. They are sorted by aname, but the
            ' acom value is what each list shows, and all five lists get the same items.
            strSQL2 = "select * from treetable where cchek = 0  order by aname "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet : data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ComboBox1.Items.Add(data_row2.Item("acom"))
                ComboBox2.Items.Add(data_row2.Item("acom"))
                ComboBox3.Items.Add(data_row2.Item("acom"))
                ComboBox4.Items.Add(data_row2.Item("acom"))
                ComboBox10.Items.Add(data_row2.Item("acom"))
            Next
            ' The texts are set after the lists are filled, so each list shows the previous
            ' record's account text.
            ComboBox1.Text = p1
            ComboBox2.Text = p2
            ComboBox10.Text = p5
            ComboBox3.Text = p3
            ComboBox4.Text = p4
            Label29.Text = "N"
            TextBox13.Select()
            TextBox13.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2726")
        End Try
    End Sub
    ''' <summary>
    ''' Rows alternate starting with Lavender: row 0 Lavender, row 1 Ivory, row 2 Lavender, and so
    ''' on. Every row in dgv.Rows is coloured, including a new-row placeholder if the grid has one.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            ' This Integer boi is local and hides the String field of the same name, so the field
            ' keeps its value.
            Dim boi As Integer
            For i = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    boi = 1
                Else
                    If boi = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        boi = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        boi = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2135")
        End Try
    End Sub
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            ' The width is set on this form's DataGridView1 whatever grid is passed as dgv.
            DataGridView1.RowHeadersWidth = 62
            '------Auto Number in Column Header for DataGridView

            Dim rowNum As Integer = 1

            For Each row As DataGridViewRow In dgv.Rows

                ' The new-row placeholder gets no number, so the 51 added rows are numbered 1 to
                ' 51.
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = rowNum.ToString()
                    rowNum = rowNum + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2137")
        End Try
    End Sub
End Class
