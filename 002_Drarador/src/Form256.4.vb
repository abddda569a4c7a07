' Keeps records of the drarador50 table on the form, each identified by its number taa01. The
' new-record handler asks Get_number for the next number and resets the form, filling the six
' signature boxes from the text_1 to text_6 values that Get_number reads from the latest record.
' The first, previous, next and last buttons and the number box all lead to lod_card, which loads
' a record by number or blanks the form when none exists. Cler_datagrid rebuilds the 400-row grid;
' the shared flag dooo_256 keeps the RowsAdded handler from recolouring and renumbering during
' that bulk add. ToolStripCombo2 separately fills two toolbar combos from drarador026.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Imports System.Data
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Form256
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Starts a new record: takes the next number, marks the form with boi = "n" (lod_card sets
    ''' "o"), and resets every control to its default.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            If bas653 = "1" Then
                ComboBox4.Text = "مشتريات ضريبية"
            Else
                ComboBox4.Text = "مشتريات غير ضريبية"
            End If
            ' Must run before the text_1 to text_6 checks further down, because it refreshes those
            ' values from the latest record; on an empty table it leaves them as they were.
            Get_number("drarador50")
            now_number_bill = new_number
            ToolStripTextBox1.Text = now_number_bill
            bba = ToolStripTextBox1.Text
            boi = "n"
            ' Items(1) and Items(0) assume the combos already hold at least two and one items;
            ' fewer throws and lands in the Catch.
            ComboBox21.Text = ComboBox21.Items(1)
            TextBox1.Text = ""
            ComboBox1.Text = ComboBox1.Items(1)
            ComboBox2.Text = ComboBox2.Items(0)



            ' Sorting by taa05 puts equal values next to each other, so the loop below can drop
            ' duplicates by comparing each row with the one before it.
            strSQL1 = "select * from drarador50 order by taa05 asc"
            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1

            Dim aa As String
            Dim oo As String
            Me.ComboBox3.Items.Clear()


            ' Builds a distinct list with a blank first entry: rows with taa05 values A, A, B give
            ' the items "", A, B. With no rows kk20 is -1, the loop is skipped and the combo stays
            ' empty.
            For i = "0" To kk20 Step 1
                data_row20 = data_set20.Tables(0).Rows(i)
                If i = 0 Then
                    aa = data_row20("taa05")
                    oo = aa
                    Me.ComboBox3.Items.Add("")
                    Me.ComboBox3.Items.Add(aa)

                Else
                    aa = data_row20("taa05")

                    If aa <> oo Then
                        oo = aa
                        Me.ComboBox3.Items.Add(aa)


                    End If

                End If

            Next

            ToolStripLabel4.Text = user_name
            ToolStripLabel9.Text = ""
            ComboBox3.Text = ""
            TextBox4.Text = ""
            TextBox2.Text = ""
            Label18.Text = 0
            TextBox8.Text = ""
            DateTimePicker1.Value = Now
            ComboBox19.Text = ""

            Cler_datagrid()
            Label26.Text = 0
            Label25.Text = 0
            Label7.Text = 0
            ' A blank saved value falls back to a fixed default for the three title boxes, while
            ' the three name boxes simply stay blank.
            If text_1 = "" Then
                TextBox10.Text = "المحاسبة"
            Else
                TextBox10.Text = text_1
            End If
            If text_2 = "" Then
                TextBox5.Text = ""
            Else
                TextBox5.Text = text_2
            End If
            If text_3 = "" Then
                TextBox11.Text = "الادارة المالية"
            Else
                TextBox11.Text = text_3
            End If
            If text_4 = "" Then
                TextBox12.Text = ""
            Else
                TextBox12.Text = text_4
            End If
            If text_5 = "" Then
                TextBox13.Text = "المدير العام"
            Else
                TextBox13.Text = text_5
            End If
            If text_6 = "" Then
                TextBox14.Text = ""
            Else
                TextBox14.Text = text_6
            End If

            RadioButton3.Checked = True
            ComboBox5.Text = Me.ComboBox5.Items(0)
            TextBox3.Text = ""
            ComboBox6.Text = Me.ComboBox6.Items(0)
            TextBox6.Text = ""
            Label18.Text = 0
            Label27.Text = 0
            DateTimePicker1.Enabled = True
            TextBox1.Select()
            TextBox1.Focus()
            TextBox1.SelectAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5542")
        End Try

    End Sub
    ''' <summary>
    ''' Reads only the row with the highest taa01 and returns its number plus one in new_number, so
    ''' a top number of 41 gives 42 and an empty table gives "1". The same row supplies text_1 to
    ''' text_6 from taa20 to taa25.
    ''' </summary>
    Private Sub Get_number(ByVal table_name As String)
        Try
            strSQL1 = "select top 1 * from " & table_name & "  order by taa01 DESC"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                new_number = "1"
            Else
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Val turns the stored number into a numeric value before adding one, so the
                ' increment is arithmetic and not string concatenation.
                new_number = Val(data_row1("taa01")) + 1
                text_1 = data_row1("taa20")
                text_2 = data_row1("taa21")
                text_3 = data_row1("taa22")
                text_4 = data_row1("taa23")
                text_5 = data_row1("taa24")
                text_6 = data_row1("taa25")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5545")
        End Try
    End Sub

    ''' <summary>
    ''' Empties the grid and adds 400 blank rows, so lod_card can write line items by row index
    ''' without adding rows itself.
    ''' </summary>
    Public Sub Cler_datagrid()
        Try
            DataGridView1.Rows.Clear()
            ' Setting 2 makes DataGridView1_RowsAdded skip its work during the bulk add; colouring
            ' and numbering run once afterwards instead.
            dooo_256 = 2
            DataGridView1.Rows.Add(400)
            dooo_256 = 1
            Coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            System.Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5546")
        End Try
    End Sub

    ''' <summary>
    ''' Alternates row colours: row 0 LavenderBlush, row 1 Ivory, row 2 LavenderBlush, and so on,
    ''' with abo255 holding which colour the previous row received.
    ''' </summary>
    Sub Coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim i As Integer
        Dim y As Integer
        Dim abo255 As Integer
        Try

            y = dgv.Rows.Count - 1
            For i = "0" To y Step 1
                If i = "0" Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.LavenderBlush
                    abo255 = "1"
                ElseIf abo255 = "1" Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    abo255 = "0"

                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.LavenderBlush
                    abo255 = "1"

                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5547")
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1, 2, 3 into the row headers; the new-row placeholder is skipped, so it gets no
    ''' number and the count is not advanced.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Dim num As Integer

        Try
            dgv.RowHeadersWidth = 62
            num = "1"
            For Each R As DataGridViewRow In dgv.Rows
                If Not R.IsNewRow Then
                    R.HeaderCell.Value = num.ToString
                    num += 1
                End If


            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5548")
        End Try
    End Sub

    ''' <summary>
    ''' Any rows added outside Cler_datagrid, for example by the user typing into the new row,
    ''' trigger recolouring and renumbering of the whole grid.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        If dooo_256 <> 2 Then
            Coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        End If
    End Sub


    Private Sub DataGridView1_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' The exception is suppressed only when the context equals exactly the combined
        ' PreferredSize and Formatting flags; any other context keeps the default behaviour.
        If e.Context = (DataGridViewDataErrorContexts.PreferredSize Or DataGridViewDataErrorContexts.Formatting) Then
            e.ThrowException = False
        End If
    End Sub

    Public Sub Refdata()

    End Sub

    ''' <summary>
    ''' Loads the record with the lowest taa01, which is the first row in ascending order; an empty
    ''' table starts a new record instead.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            strSQL4 = "select * from drarador50 order by taa01"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1

            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(0)
                Dim ask As Integer = data_row4("taa01")
                lod_card(ask)

            Else
                ToolStripButton1_Click(sender, e)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5556")
        End Try
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Moves to the number one below the shown one; lod_card raises 0 or less to 1, so pressing
        ' this on record 1 reloads record 1.
        lod_card(Val(ToolStripTextBox1.Text.Trim) - 1)

    End Sub

    ''' <summary>
    ''' bas20 stays 0 when the table is empty, so the check below then never passes and nothing is
    ''' loaded.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            Dim bas20 As Integer
            strSQL4 = "select * from drarador50 order by taa01"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1

            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                bas20 = Val(data_row4("taa01"))
            End If
            ' Moves forward only while the highest stored number is at least current + 1. If
            ' numbers have gaps, the missing number still loads and lod_card shows it as a blank
            ' record.
            If bas20 >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
                lod_card(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5557")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the record with the highest taa01, the last row in ascending order, or starts a new
    ''' record when the table is empty.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL4 = "select * from drarador50 order by taa01"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1

            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                Dim ask As Integer = data_row4("taa01")
                lod_card(ask)

            Else
                ToolStripButton1_Click(sender, e)

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5558")
        End Try
    End Sub


    ''' <summary>
    ''' Loads record t1 into the form. The grid is cleared first so lines from the previous record
    ''' never remain.
    ''' </summary>
    Public Sub lod_card(ByVal t1 As Integer)
        Try
            Cler_datagrid()
            If t1 <= 0 Then
                t1 = 1
            End If
            boi = "o"
            strSQL3 = "select * from drarador50 where taa01 = '" & t1 & "' "
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' When rows match, header fields come from the last matching row, and every matching
            ' row then supplies one grid line.
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)

                ToolStripTextBox1.Text = Val(data_row3("taa01"))
                bba = ToolStripTextBox1.Text
                ToolStripLabel5.Visible = False
                ToolStripLabel4.Text = data_row3("taa30")
                ToolStripLabel9.Text = data_row3("taa31")
                ComboBox21.Text = data_row3("taa02")
                TextBox1.Text = data_row3("taa03")
                ComboBox1.Text = data_row3("taa04")
                ComboBox2.Text = data_row3("taa29")
                ComboBox4.Text = data_row3("taa32")
                ComboBox3.Text = data_row3("taa05")
                TextBox4.Text = data_row3("taa06")
                TextBox2.Text = data_row3("taa07")
                TextBox8.Text = data_row3("taa08")
                ComboBox19.Text = data_row3("taa09")
                DateTimePicker1.Text = data_row3("taa28")

                Label26.Text = data_row3("taa17")
                Label25.Text = data_row3("taa18")
                Label7.Text = data_row3("taa19")
                TextBox10.Text = data_row3("taa20")
                TextBox5.Text = data_row3("taa21")
                TextBox11.Text = data_row3("taa22")
                TextBox12.Text = data_row3("taa23")
                TextBox13.Text = data_row3("taa24")
                TextBox14.Text = data_row3("taa25")


                ' taa33 chooses the radio button: blank or "0" selects RadioButton3, "1"
                ' RadioButton1, "2" RadioButton2; any other value leaves the radio buttons as they
                ' were.
                If data_row3("taa33") = "" Or data_row3("taa33") = "0" Then
                    RadioButton3.Checked = True
                ElseIf data_row3("taa33") = "1" Then
                    RadioButton1.Checked = True
                ElseIf data_row3("taa33") = "2" Then
                    RadioButton2.Checked = True
                End If
                ' A blank taa35 or taa39 falls back to the combo's first item instead of leaving
                ' the combo empty.
                If data_row3("taa35") = "" Then
                    ComboBox5.Text = Me.ComboBox5.Items(0)
                Else
                    ComboBox5.Text = data_row3("taa35")
                End If

                TextBox3.Text = data_row3("taa36")
                If data_row3("taa39") = "" Then
                    ComboBox6.Text = Me.ComboBox6.Items(0)
                Else
                    ComboBox6.Text = data_row3("taa39")
                End If
                TextBox6.Text = data_row3("taa40")
                ' Matching row i goes into grid row i, which exists because Cler_datagrid
                ' pre-created 400 rows.
                For i As Integer = "0" To kk3 Step 1
                    data_row3 = data_set3.Tables(0).Rows(i)

                    DataGridView1.Rows(i).Cells("Column1").Value = data_row3("taa10")
                    DataGridView1.Rows(i).Cells("Column2").Value = data_row3("taa11")
                    DataGridView1.Rows(i).Cells("Column3").Value = data_row3("taa12")
                    DataGridView1.Rows(i).Cells("Column4").Value = data_row3("taa13")
                    DataGridView1.Rows(i).Cells("Column5").Value = data_row3("taa14")
                    DataGridView1.Rows(i).Cells("Column6").Value = data_row3("taa15")
                    DataGridView1.Rows(i).Cells("Column7").Value = data_row3("taa16")

                Next


            Else
                ' No record has this number: the number is kept in the box, ToolStripLabel5 is
                ' shown, and the form is blanked using fixed default titles, not the text_1 to
                ' text_6 values.
                ToolStripTextBox1.Text = t1
                bba = ToolStripTextBox1.Text
                ToolStripLabel5.Visible = True
                ToolStripLabel4.Text = user_name
                ToolStripLabel9.Text = ""
                ComboBox21.Text = ""
                TextBox1.Text = ""
                ComboBox1.Text = ""
                ComboBox2.Text = ""
                ComboBox4.Text = ""
                ComboBox3.Text = ""
                TextBox4.Text = ""
                TextBox2.Text = ""
                TextBox8.Text = ""
                ComboBox19.Text = ""
                DateTimePicker1.Value = Now
                Cler_datagrid()
                Label26.Text = 0
                Label25.Text = 0
                Label7.Text = 0
                RadioButton3.Checked = True
                ComboBox5.Text = Me.ComboBox5.Items(0)
                TextBox3.Text = ""
                ComboBox6.Text = Me.ComboBox6.Items(0)
                TextBox6.Text = ""
                TextBox10.Text = "المحاسبة"
                TextBox5.Text = ""
                TextBox11.Text = "الادارة المالية"
                TextBox12.Text = ""
                TextBox13.Text = "المدير العام"
                TextBox14.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5559")
        End Try

    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter (character 13) loads the typed number; non-numeric text gives Val 0, which
        ' lod_card turns into record 1.
        If e.KeyChar = Chr(13) Then
            lod_card(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub

    Private Sub ToolStripTextBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Leave
        ' Leaving the box also loads, so pressing Enter and then moving focus loads the same
        ' record a second time.
        lod_card(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    ''' <summary>
    ''' Fills the two toolbar combos in step, taa01 values into ToolStripComboBox2 and taa02 values
    ''' into ToolStripComboBox4, so equal positions come from the same row.
    ''' </summary>
    Public Sub ToolStripCombo2()
        Try
            Dim OZ34 As String

            Me.ToolStripComboBox2.Items.Clear()
            Me.ToolStripComboBox4.Items.Clear()
            query13 = "select * from drarador026 "


            data_adapter13 = New SqlClient.SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk13 Step 1
                data_row13 = data_set13.Tables(0).Rows(i)
                Me.ToolStripComboBox2.Items.Add(data_row13("taa01"))
                Me.ToolStripComboBox4.Items.Add(data_row13("taa02"))

                ' OZ34 keeps the taa02 of the row whose taa01 matches rspshow; with no match it
                ' stays Nothing and ToolStripComboBox4 is left with no text.
                If data_row13("taa01") = rspshow Then
                    OZ34 = data_row13("taa02")
                End If

            Next

            ' An empty rspshow makes the combos show reselw and rsbar instead of a looked-up pair.
            If rspshow = "" Then
                ToolStripComboBox2.Text = reselw
                ToolStripComboBox4.Text = rsbar
            Else
                ToolStripComboBox2.Text = rspshow
                ToolStripComboBox4.Text = OZ34
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5563")
        End Try

    End Sub


End Class
