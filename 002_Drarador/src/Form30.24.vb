' Handles the toolbar and style buttons of a template editor whose records sit in table
' drarador014, filtered on taa02 by one fixed type value. The save and save-as-new handlers both
' ask for confirmation and check that ComboBox1 and ComboBox2 hold text. They then copy every
' checkbox into its matching chh field as 1 or 0, so those fields hold the current screen state
' when saave1 or updatee1 runs. The boi1 field chooses between inserting a new template ("n") and
' updating template bba1 ("o"). The first, previous, next and last buttons all load through
' lode_t1 with a template number, and next and last find the highest stored number by reading the
' whole filtered table. The font dialog and the three style buttons keep the cli313–cli315 flags
' and the Gold button colours in step.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Drawing2D

Imports System.Math
Imports ZXing
Imports ZXing.QrCode
Imports ZXing.Aztec
Imports com.google.zxing

Imports System.Web
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the template on screen, either as a new record or over record bba1, depending on boi1.
    ''' Both input checks end the method before any chh field is touched, so a rejected save leaves
    ''' the flags from the last save unchanged.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try

            ' Any answer other than OK, including closing the box, ends the method with nothing
            ' saved.
            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            ' Trim makes an all-blank name count as empty, so "   " is rejected the same as "".
            If ComboBox1.Text.Trim = "" Then
                MsgBox("يرجى ادخال اسم القالب", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                ComboBox3.Focus()
                Exit Sub
            End If
            If ComboBox2.Text.Trim = "" Then
                MsgBox("يرجى ادخال نوع السند", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                ComboBox4.Focus()
                Exit Sub
            End If
            ' From here each checkbox is turned into an integer flag, 1 when checked and 0
            ' otherwise. Each pair is independent of the others, so the order of these blocks does
            ' not matter. The same list appears in ToolStripButton17_Click, and the two must be
            ' kept identical when a checkbox is added.
            If CheckBox17.Checked = True Then
                chh17 = 1
            Else
                chh17 = 0
            End If
            If CheckBox18.Checked = True Then
                chh18 = 1
            Else
                chh18 = 0
            End If
            If CheckBox19.Checked = True Then
                chh19 = 1
            Else
                chh19 = 0
            End If
            If CheckBox20.Checked = True Then
                chh20 = 1
            Else
                chh20 = 0
            End If
            ' CheckBox46 sits out of numeric order here; this only affects reading, since every
            ' flag is set before any save call runs.
            If CheckBox46.Checked = True Then
                chh46 = 1
            Else
                chh46 = 0
            End If
            If CheckBox21.Checked = True Then
                chh21 = 1
            Else
                chh21 = 0
            End If
            If CheckBox22.Checked = True Then
                chh22 = 1
            Else
                chh22 = 0
            End If
            If CheckBox23.Checked = True Then
                chh23 = 1
            Else
                chh23 = 0
            End If
            If CheckBox24.Checked = True Then
                chh24 = 1
            Else
                chh24 = 0
            End If
            If CheckBox25.Checked = True Then
                chh25 = 1
            Else
                chh25 = 0
            End If
            If CheckBox26.Checked = True Then
                chh26 = 1
            Else
                chh26 = 0
            End If
            If CheckBox27.Checked = True Then
                chh27 = 1
            Else
                chh27 = 0
            End If
            If CheckBox28.Checked = True Then
                chh28 = 1
            Else
                chh28 = 0
            End If
            If CheckBox29.Checked = True Then
                chh29 = 1
            Else
                chh29 = 0
            End If
            If CheckBox30.Checked = True Then
                chh30 = 1
            Else
                chh30 = 0
            End If
            If CheckBox31.Checked = True Then
                chh31 = 1
            Else
                chh31 = 0
            End If
            If CheckBox32.Checked = True Then
                chh32 = 1
            Else
                chh32 = 0
            End If
            If CheckBox33.Checked = True Then
                chh33 = 1
            Else
                chh33 = 0
            End If
            If CheckBox34.Checked = True Then
                chh34 = 1
            Else
                chh34 = 0
            End If
            If CheckBox35.Checked = True Then
                chh35 = 1
            Else
                chh35 = 0
            End If
            If CheckBox36.Checked = True Then
                chh36 = 1
            Else
                chh36 = 0
            End If
            If CheckBox37.Checked = True Then
                chh37 = 1
            Else
                chh37 = 0
            End If
            If CheckBox38.Checked = True Then
                chh38 = 1
            Else
                chh38 = 0
            End If
            If CheckBox39.Checked = True Then
                chh39 = 1
            Else
                chh39 = 0
            End If
            If CheckBox40.Checked = True Then
                chh40 = 1
            Else
                chh40 = 0
            End If
            If CheckBox41.Checked = True Then
                chh41 = 1
            Else
                chh41 = 0
            End If
            If CheckBox42.Checked = True Then
                chh42 = 1
            Else
                chh42 = 0
            End If
            If CheckBox43.Checked = True Then
                chh43 = 1
            Else
                chh43 = 0
            End If
            If CheckBox44.Checked = True Then
                chh44 = 1
            Else
                chh44 = 0
            End If
            If CheckBox45.Checked = True Then
                chh45 = 1
            Else
                chh45 = 0
            End If
            If CheckBox47.Checked = True Then
                chh47 = 1
            Else
                chh47 = 0
            End If
            If CheckBox49.Checked = True Then
                chh49 = 1
            Else
                chh49 = 0
            End If
            If CheckBox50.Checked = True Then
                chh50 = 1
            Else
                chh50 = 0
            End If
            If CheckBox54.Checked = True Then
                chh54 = 1
            Else
                chh54 = 0
            End If
            If CheckBox55.Checked = True Then
                chh55 = 1
            Else
                chh55 = 0
            End If
            If CheckBox56.Checked = True Then
                chh56 = 1
            Else
                chh56 = 0
            End If
            If CheckBox57.Checked = True Then
                chh57 = 1
            Else
                chh57 = 0
            End If
            If CheckBox58.Checked = True Then
                chh58 = 1
            Else
                chh58 = 0
            End If
            If CheckBox59.Checked = True Then
                chh59 = 1
            Else
                chh59 = 0
            End If
            If CheckBox60.Checked = True Then
                chh60 = 1
            Else
                chh60 = 0
            End If
            If CheckBox61.Checked = True Then
                chh61 = 1
            Else
                chh61 = 0
            End If
            ' CheckBox87 comes between 61 and 62 in both save handlers; keep the two lists
            ' matching when editing.
            If CheckBox87.Checked = True Then
                chh87 = 1
            Else
                chh87 = 0
            End If
            If CheckBox62.Checked = True Then
                chh62 = 1
            Else
                chh62 = 0
            End If
            If CheckBox63.Checked = True Then
                chh63 = 1
            Else
                chh63 = 0
            End If
            If CheckBox64.Checked = True Then
                chh64 = 1
            Else
                chh64 = 0
            End If
            If CheckBox65.Checked = True Then
                chh65 = 1
            Else
                chh65 = 0
            End If
            If CheckBox66.Checked = True Then
                chh66 = 1
            Else
                chh66 = 0
            End If
            If CheckBox67.Checked = True Then
                chh67 = 1
            Else
                chh67 = 0
            End If
            If CheckBox68.Checked = True Then
                chh68 = 1
            Else
                chh68 = 0
            End If
            If CheckBox69.Checked = True Then
                chh69 = 1
            Else
                chh69 = 0
            End If
            If CheckBox70.Checked = True Then
                chh70 = 1
            Else
                chh70 = 0
            End If
            If CheckBox71.Checked = True Then
                chh71 = 1
            Else
                chh71 = 0
            End If
            ' Boxes 75 down to 72 and 80 down to 76 are handled in descending order. The result is
            ' the same, because each assignment stands alone.
            If CheckBox75.Checked = True Then
                chh75 = 1
            Else
                chh75 = 0
            End If
            If CheckBox74.Checked = True Then
                chh74 = 1
            Else
                chh74 = 0
            End If
            If CheckBox73.Checked = True Then
                chh73 = 1
            Else
                chh73 = 0
            End If
            If CheckBox72.Checked = True Then
                chh72 = 1
            Else
                chh72 = 0
            End If
            If CheckBox80.Checked = True Then
                chh80 = 1
            Else
                chh80 = 0
            End If
            If CheckBox79.Checked = True Then
                chh79 = 1
            Else
                chh79 = 0
            End If
            If CheckBox78.Checked = True Then
                chh78 = 1
            Else
                chh78 = 0
            End If
            If CheckBox77.Checked = True Then
                chh77 = 1
            Else
                chh77 = 0
            End If
            If CheckBox76.Checked = True Then
                chh76 = 1
            Else
                chh76 = 0
            End If
            If CheckBox81.Checked = True Then
                chh81 = 1
            Else
                chh81 = 0
            End If
            If CheckBox82.Checked = True Then
                chh82 = 1
            Else
                chh82 = 0
            End If
            If CheckBox83.Checked = True Then
                chh83 = 1
            Else
                chh83 = 0
            End If
            ' Boxes 86, 85 and 84 are likewise handled in reverse order with the same effect.
            If CheckBox86.Checked = True Then
                chh86 = 1
            Else
                chh86 = 0
            End If
            If CheckBox85.Checked = True Then
                chh85 = 1
            Else
                chh85 = 0
            End If
            If CheckBox84.Checked = True Then
                chh84 = 1
            Else
                chh84 = 0
            End If
            If CheckBox88.Checked = True Then
                chh88 = 1
            Else
                chh88 = 0
            End If
            If CheckBox89.Checked = True Then
                chh89 = 1
            Else
                chh89 = 0
            End If
            If CheckBox90.Checked = True Then
                chh90 = 1
            Else
                chh90 = 0
            End If
            If CheckBox91.Checked = True Then
                chh91 = 1
            Else
                chh91 = 0
            End If

            ' Only "n" and "o" are acted on. Any other boi1 value saves nothing and shows no
            ' message, although the chh flags above have already been updated.
            If boi1 = "n" Then
                saave1()
                ' ToolStripButton1_Click runs before the success message. If it throws, control
                ' reaches the Catch after saave1 has already run, and the success message is not
                ' shown.
                ToolStripButton1_Click(sender, e)
                MsgBox("لقد تمت عملية حفظ القالب بنجاح", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
            ElseIf boi1 = "o" Then
                ' Updating needs a positive template number. With bba1 at 0 or below, the "o"
                ' branch does nothing and gives no feedback.
                If bba1 > 0 Then
                    updatee1(bba1)
                    MsgBox("لقد تم تعديل القالب بنجاح", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                End If

            End If

        Catch ex As Exception
            ' Every handler shows the exception text with its own code (A2710 here), which tells
            ' which button raised the error.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2710")
        End Try
    End Sub

    ''' <summary>
    ''' Always stores the screen as a new template through saave1, whatever boi1 says, so a loaded
    ''' template is copied rather than overwritten. It runs the same validation and flag copying as
    ''' ToolStripButton2_Click.
    ''' </summary>
    Private Sub ToolStripButton17_Click(sender As Object, e As EventArgs) Handles ToolStripButton17.Click
        Try

            If MessageBox.Show("هل تريد حفظ القالب برقم جديد بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            ' Blank or all-space text in ComboBox1 stops the save before any chh flag changes.
            If ComboBox1.Text.Trim = "" Then
                MsgBox("يرجى ادخال اسم القالب", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                ComboBox3.Focus()
                Exit Sub
            End If
            If ComboBox2.Text.Trim = "" Then
                MsgBox("يرجى ادخال نوع السند", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                ComboBox4.Focus()
                Exit Sub
            End If
            If CheckBox17.Checked = True Then
                chh17 = 1
            Else
                chh17 = 0
            End If
            If CheckBox18.Checked = True Then
                chh18 = 1
            Else
                chh18 = 0
            End If
            If CheckBox19.Checked = True Then
                chh19 = 1
            Else
                chh19 = 0
            End If
            If CheckBox20.Checked = True Then
                chh20 = 1
            Else
                chh20 = 0
            End If
            If CheckBox46.Checked = True Then
                chh46 = 1
            Else
                chh46 = 0
            End If
            If CheckBox21.Checked = True Then
                chh21 = 1
            Else
                chh21 = 0
            End If
            If CheckBox22.Checked = True Then
                chh22 = 1
            Else
                chh22 = 0
            End If
            If CheckBox23.Checked = True Then
                chh23 = 1
            Else
                chh23 = 0
            End If
            If CheckBox24.Checked = True Then
                chh24 = 1
            Else
                chh24 = 0
            End If
            If CheckBox25.Checked = True Then
                chh25 = 1
            Else
                chh25 = 0
            End If
            If CheckBox26.Checked = True Then
                chh26 = 1
            Else
                chh26 = 0
            End If
            If CheckBox27.Checked = True Then
                chh27 = 1
            Else
                chh27 = 0
            End If
            If CheckBox28.Checked = True Then
                chh28 = 1
            Else
                chh28 = 0
            End If
            If CheckBox29.Checked = True Then
                chh29 = 1
            Else
                chh29 = 0
            End If
            If CheckBox30.Checked = True Then
                chh30 = 1
            Else
                chh30 = 0
            End If
            If CheckBox31.Checked = True Then
                chh31 = 1
            Else
                chh31 = 0
            End If
            If CheckBox32.Checked = True Then
                chh32 = 1
            Else
                chh32 = 0
            End If
            If CheckBox33.Checked = True Then
                chh33 = 1
            Else
                chh33 = 0
            End If
            If CheckBox34.Checked = True Then
                chh34 = 1
            Else
                chh34 = 0
            End If
            If CheckBox35.Checked = True Then
                chh35 = 1
            Else
                chh35 = 0
            End If
            If CheckBox36.Checked = True Then
                chh36 = 1
            Else
                chh36 = 0
            End If
            If CheckBox37.Checked = True Then
                chh37 = 1
            Else
                chh37 = 0
            End If
            If CheckBox38.Checked = True Then
                chh38 = 1
            Else
                chh38 = 0
            End If
            If CheckBox39.Checked = True Then
                chh39 = 1
            Else
                chh39 = 0
            End If
            If CheckBox40.Checked = True Then
                chh40 = 1
            Else
                chh40 = 0
            End If
            If CheckBox41.Checked = True Then
                chh41 = 1
            Else
                chh41 = 0
            End If
            If CheckBox42.Checked = True Then
                chh42 = 1
            Else
                chh42 = 0
            End If
            If CheckBox43.Checked = True Then
                chh43 = 1
            Else
                chh43 = 0
            End If
            If CheckBox44.Checked = True Then
                chh44 = 1
            Else
                chh44 = 0
            End If
            If CheckBox45.Checked = True Then
                chh45 = 1
            Else
                chh45 = 0
            End If
            If CheckBox47.Checked = True Then
                chh47 = 1
            Else
                chh47 = 0
            End If
            If CheckBox49.Checked = True Then
                chh49 = 1
            Else
                chh49 = 0
            End If
            If CheckBox50.Checked = True Then
                chh50 = 1
            Else
                chh50 = 0
            End If
            If CheckBox54.Checked = True Then
                chh54 = 1
            Else
                chh54 = 0
            End If
            If CheckBox55.Checked = True Then
                chh55 = 1
            Else
                chh55 = 0
            End If
            If CheckBox56.Checked = True Then
                chh56 = 1
            Else
                chh56 = 0
            End If
            If CheckBox57.Checked = True Then
                chh57 = 1
            Else
                chh57 = 0
            End If
            If CheckBox58.Checked = True Then
                chh58 = 1
            Else
                chh58 = 0
            End If
            If CheckBox59.Checked = True Then
                chh59 = 1
            Else
                chh59 = 0
            End If
            If CheckBox60.Checked = True Then
                chh60 = 1
            Else
                chh60 = 0
            End If
            If CheckBox61.Checked = True Then
                chh61 = 1
            Else
                chh61 = 0
            End If
            If CheckBox87.Checked = True Then
                chh87 = 1
            Else
                chh87 = 0
            End If
            If CheckBox62.Checked = True Then
                chh62 = 1
            Else
                chh62 = 0
            End If
            If CheckBox63.Checked = True Then
                chh63 = 1
            Else
                chh63 = 0
            End If
            If CheckBox64.Checked = True Then
                chh64 = 1
            Else
                chh64 = 0
            End If
            If CheckBox65.Checked = True Then
                chh65 = 1
            Else
                chh65 = 0
            End If
            If CheckBox66.Checked = True Then
                chh66 = 1
            Else
                chh66 = 0
            End If
            If CheckBox67.Checked = True Then
                chh67 = 1
            Else
                chh67 = 0
            End If
            If CheckBox68.Checked = True Then
                chh68 = 1
            Else
                chh68 = 0
            End If
            If CheckBox69.Checked = True Then
                chh69 = 1
            Else
                chh69 = 0
            End If
            If CheckBox70.Checked = True Then
                chh70 = 1
            Else
                chh70 = 0
            End If
            If CheckBox71.Checked = True Then
                chh71 = 1
            Else
                chh71 = 0
            End If
            If CheckBox75.Checked = True Then
                chh75 = 1
            Else
                chh75 = 0
            End If
            If CheckBox74.Checked = True Then
                chh74 = 1
            Else
                chh74 = 0
            End If
            If CheckBox73.Checked = True Then
                chh73 = 1
            Else
                chh73 = 0
            End If
            If CheckBox72.Checked = True Then
                chh72 = 1
            Else
                chh72 = 0
            End If
            If CheckBox80.Checked = True Then
                chh80 = 1
            Else
                chh80 = 0
            End If
            If CheckBox79.Checked = True Then
                chh79 = 1
            Else
                chh79 = 0
            End If
            If CheckBox78.Checked = True Then
                chh78 = 1
            Else
                chh78 = 0
            End If
            If CheckBox77.Checked = True Then
                chh77 = 1
            Else
                chh77 = 0
            End If
            If CheckBox76.Checked = True Then
                chh76 = 1
            Else
                chh76 = 0
            End If
            If CheckBox81.Checked = True Then
                chh81 = 1
            Else
                chh81 = 0
            End If
            If CheckBox82.Checked = True Then
                chh82 = 1
            Else
                chh82 = 0
            End If
            If CheckBox83.Checked = True Then
                chh83 = 1
            Else
                chh83 = 0
            End If
            If CheckBox86.Checked = True Then
                chh86 = 1
            Else
                chh86 = 0
            End If
            If CheckBox85.Checked = True Then
                chh85 = 1
            Else
                chh85 = 0
            End If
            If CheckBox84.Checked = True Then
                chh84 = 1
            Else
                chh84 = 0
            End If
            If CheckBox88.Checked = True Then
                chh88 = 1
            Else
                chh88 = 0
            End If
            If CheckBox89.Checked = True Then
                chh89 = 1
            Else
                chh89 = 0
            End If
            If CheckBox90.Checked = True Then
                chh90 = 1
            Else
                chh90 = 0
            End If
            If CheckBox91.Checked = True Then
                chh91 = 1
            Else
                chh91 = 0
            End If
            ' No boi1 or bba1 check applies here, so every confirmed and valid click adds a
            ' record.
            saave1()
            ' Unlike ToolStripButton2_Click, the success message is shown before
            ' ToolStripButton1_Click runs. An error in that call therefore follows a success
            ' message that was already shown.
            MsgBox("لقد تمت عملية حفظ القالب برقم جديد بنجاح", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
            ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5339")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the first template by passing the fixed number 1 to lode_t1.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        lode_t1(1)
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ' Loads the template one below the number shown in ToolStripTextBox1. Val reads the
        ' leading number, so "5" gives lode_t1(4), and empty or non-numeric text reads as 0 and
        ' gives lode_t1(-1). No lower limit is applied here.
        lode_t1(Val(ToolStripTextBox1.Text.Trim) - 1)

    End Sub

    ''' <summary>
    ''' Moves to the next template only when a higher number exists. It finds the highest number by
    ''' reading every row with this taa02 value, sorted by taa01, and taking the last one.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Try
            Dim oldd1 As Integer
            ' The same literal taa02 value is used in the next, last and delete handlers.
            ' Templates stored under another type are never seen by this navigation.
            Dim nnnm100 = "فاتورة"
            strSQL14 = "select * from drarador014 where taa02= '" & nnnm100 & "' order by taa01"
            data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
            data_set14 = New DataSet
            ' Fill loads the whole filtered table just to read its last row. The result lands in
            ' the shared data_set14, data_adapter14 and data_row14, replacing whatever they held
            ' before.
            data_adapter14.Fill(data_set14)
            ' kk14 is the index of the last row, for example 9 for ten rows. With no rows it
            ' becomes -1 and the If below is skipped.
            kk14 = data_set14.Tables(0).Rows.Count - 1
            If kk14 >= 0 Then
                data_row14 = data_set14.Tables(0).Rows(kk14)
                ' With no rows, oldd1 keeps its default of 0, so the test below only passes if Val
                ' of ToolStripTextBox2 is -1 or less.
                oldd1 = Val(data_row14.Item("taa01"))
            End If
            ' Example: highest taa01 is 10. ToolStripTextBox2 holding "9" gives 10 >= 10, so the
            ' template at ToolStripTextBox1 + 1 is loaded. Holding "10" gives 10 >= 11, and
            ' nothing happens. The limit is checked against ToolStripTextBox2, while the number
            ' loaded comes from ToolStripTextBox1.
            If oldd1 >= Val(ToolStripTextBox2.Text.Trim) + 1 Then
                lode_t1(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2712")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the template with the highest taa01, found the same way as in ToolStripButton8_Click,
    ''' as the last row of the sorted query.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try
            Dim oldd1 As Integer
            Dim nnnm100 = "فاتورة"
            strSQL14 = "select * from drarador014 where taa02= '" & nnnm100 & "' order by taa01"
            data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
            data_set14 = New DataSet
            data_adapter14.Fill(data_set14)
            kk14 = data_set14.Tables(0).Rows.Count - 1
            ' An empty filtered table leaves oldd1 at 0, so lode_t1(0) is called below rather than
            ' the method exiting.
            If kk14 >= 0 Then
                data_row14 = data_set14.Tables(0).Rows(kk14)
                oldd1 = Val(data_row14.Item("taa01"))
            End If
            ' No check against the current number is made, so pressing this button while already
            ' on the last template reloads it.
            lode_t1(oldd1)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2714")
        End Try
    End Sub


    ''' <summary>
    ''' Deletes the template whose number is held in bba1, limited to rows with the fixed taa02
    ''' value, then runs ToolStripButton5_Click to refresh the screen.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            ' The delete key is both columns, so a row with the same taa01 but another taa02 is
            ' not selected by this call.
            Dim nnnm100 = "فاتورة"

            Dim ll100 As String

            If MessageBox.Show("هل تريد حذف القالب بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            ' bba1 is assigned to a String variable, so its number is passed to delet_record4 as
            ' text, for example 7 becomes "7".
            ll100 = bba1
            ' Arguments are the table name, then the first key column and value, then the second
            ' key column and value.
            delet_record4("drarador014", "taa01", ll100, "taa02", nnnm100)
            ' delet_record4_ok is read right after the call. When it is False, no message is shown
            ' and the form keeps its current contents.
            If delet_record4_ok Then
                MsgBox("تم حذف القالب بنجاح", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                ' ToolStripButton5_Click runs only after delet_record4 reports that the delete ran.
                ToolStripButton5_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2717")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a font dialog preset from the current font labels and style buttons, then writes the
    ''' user's choice back into Label111, Label110, the cli313–cli315 flags and the button colours.
    ''' </summary>
    Private Sub Button316_Click(sender As Object, e As EventArgs) Handles Button316.Click
        Try
            Dim ffff1 As FontStyle
            ' The dialog is seeded from the button colours, not from the cli fields, so colour and
            ' flag must stay in step. Every gold style is seeded, so with Bold and Italic both
            ' gold the dialog opens as Bold Italic.
            If Button315.BackColor = Color.Gold Then
                ' The ElseIf chain picks only one starting style. The two Or lines below then add
                ' Italic and Underline whenever their buttons are Gold, whichever branch ran.
                ffff1 = FontStyle.Bold
            ElseIf Button314.BackColor = Color.Gold Then
                ffff1 = FontStyle.Italic
            ElseIf Button313.BackColor = Color.Gold Then
                ffff1 = FontStyle.Underline
            Else
                ffff1 = FontStyle.Regular
            End If
            If Button314.BackColor = Color.Gold Then ffff1 = ffff1 Or FontStyle.Italic
            If Button313.BackColor = Color.Gold Then ffff1 = ffff1 Or FontStyle.Underline
            ' Or evaluates both tests, and either blank label is enough to fall back to Arial 12
            ' Regular. In that case the style buttons are ignored for the preset.
            If Label111.Text.Trim = "" Or Label110.Text.Trim = "" Then

                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else

                ' Label110.Text is passed where the size number goes and is converted from text.
                ' Text such as "12" gives 12 points, while non-numeric text throws and lands in
                ' the Catch with code A2718.
                FontDialog1.Font = New Drawing.Font(Label111.Text, Label110.Text, ffff1, GraphicsUnit.Point)
            End If

            ' بداية ضبط الإعدادات        
            FontDialog1.MinSize = 8           ' أدنى حجم خط
            ' These limits bound only what the user can pick in the dialog. A stored size outside
            ' 8–18 is still used to build the preset font above.
            FontDialog1.MaxSize = 18          ' أقصى حجم خط


            ' نهاية ضبط الإعدادات        
            ' فتح مربع الخط واعتماد الخط المختار
            If FontDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
                ' Name and size go back into the labels as text, so the next click rebuilds the
                ' preset from them, for example a size of 14 is stored as "14".
                Label111.Text = FontDialog1.Font.Name
                Label110.Text = FontDialog1.Font.Size
                ' Each style sets both its flag and its button colour together. This keeps the
                ' next preset, which reads colours, consistent with the flags, which the toggle
                ' buttons read.
                If FontDialog1.Font.Bold Then
                    cli315 = 1
                    Button315.BackColor = Color.Gold
                Else
                    cli315 = 0
                    Button315.BackColor = Color.Transparent

                End If
                If FontDialog1.Font.Italic Then
                    cli314 = 1
                    Button314.BackColor = Color.Gold
                Else
                    cli314 = 0
                    Button314.BackColor = Color.Transparent

                End If
                ' Strikeout chosen in the dialog is not stored anywhere. Only Bold, Italic and
                ' Underline survive into the flags and colours.
                If FontDialog1.Font.Underline = True Then
                    cli313 = 1
                    Button313.BackColor = Color.Gold
                Else
                    cli313 = 0
                    Button313.BackColor = Color.Transparent
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2718")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the Bold flag cli315 between 0 and 1 and paints the button Gold when on. Any other
    ''' value in cli315 matches neither branch, so nothing changes.
    ''' </summary>
    Private Sub Button315_Click(sender As Object, e As EventArgs) Handles Button315.Click
        If cli315 = 0 Then
            cli315 = 1
            Button315.BackColor = Color.Gold
        ElseIf cli315 = 1 Then
            cli315 = 0
            Button315.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggles the Italic flag cli314 the same way, with Gold marking the on state that
    ''' Button316_Click reads as Italic.
    ''' </summary>
    Private Sub Button314_Click(sender As Object, e As EventArgs) Handles Button314.Click
        If cli314 = 0 Then
            cli314 = 1
            Button314.BackColor = Color.Gold
        ElseIf cli314 = 1 Then
            cli314 = 0
            Button314.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggles the Underline flag cli313. Its Gold colour is what Button316_Click checks when it
    ''' adds Underline to the dialog preset.
    ''' </summary>
    Private Sub Button313_Click(sender As Object, e As EventArgs) Handles Button313.Click
        If cli313 = 0 Then
            cli313 = 1
            Button313.BackColor = Color.Gold
        ElseIf cli313 = 1 Then
            cli313 = 0
            Button313.BackColor = Color.Transparent
        End If
    End Sub


End Class
