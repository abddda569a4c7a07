' Loads codes from table cc2 into two combo boxes, clears the entry form for a new record in table
' cc1, and saves the form to cc1 as either an update or an insert. The new-record button reads the
' last taa01 in cc1, adds one and shows the result in Label8. The save button turns Label8 back
' into a key and looks that key up, calling update_record1 when a row exists and insert_record50
' when none does. All three routines share form-level fields (strSQL*, data_adapter*, data_set*,
' kk*, nnb, snnb and the rr* codes) and the connection string CSUD. After an insert the reset runs
' again, and after either kind of save lod_c1 refreshes the combo lists.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Data.OleDb
Imports System.Security
Imports System.Data.SqlClient.SqlConnection
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar.Rendering
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents.Editors.IntegerInput
Imports System.Runtime.CompilerServices
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports System.Math
Partial Public Class Form87
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the item lists of ComboBox1 and ComboBox4 from every taa01 value in cc2, in taa01
    ''' order. Both lists are cleared first, so calling it again after a save replaces the lists
    ''' instead of adding duplicates.
    ''' </summary>
    Sub lod_c1()
        Try
            ComboBox1.Items.Clear()
            ComboBox4.Items.Clear()
            ' ComboBox4 gets a single-space entry ahead of the codes. This matches the " " that
            ' the new-record reset writes into ComboBox4.Text.
            ComboBox4.Items.Add(" ")
            strSQL1 = "select * from cc2 order by taa01"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index. An empty table gives -1, so the loop never runs and
            ' ComboBox4 holds only the blank entry.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For x1 As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(x1)
                nnc = data_row1("taa01")
                ComboBox1.Items.Add(nnc)
                ComboBox4.Items.Add(nnc)
            Next
        Catch ex As Exception
            ' A failed query or fill ends up here, and the lists may be left part-filled. The
            ' title code A2279 tells this routine's errors apart from A2280 and A2281 below.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2279")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the form for a new card. It computes the next number, clears every input, sets the
    ''' radio buttons back to their defaults, loads placeholder images and switches to TabPage7.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            strSQL2 = "select * from cc1 order by taa01"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' The row at index kk2 is the last one under the column's own sort order. Val reads
            ' its leading number, so a last taa01 of "00041" gives 41 and then 42. A value with no
            ' leading digits reads as 0, which gives 1.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                nnb = Val(data_row2("taa01"))
                nnb = nnb + 1
            Else
                ' No rows in cc1 means the first card is numbered 1.
                nnb = 1
            End If
            ' Label8 is the number the save handler reads back to decide between update and
            ' insert.
            Label8.Text = nnb
            ' A single space, not an empty string. It matches the blank entry that lod_c1 puts
            ' first in ComboBox4, and it passes the save handler's empty check.
            ComboBox4.Text = " "
            ComboBox3.Text = "جديد"
            TextBox1.Text = ""
            TextBox91.Text = ""
            TextBox104.Text = ""
            Label140.Text = ""
            TextBox99.Text = ""
            TextBox98.Text = ""
            TextBox97.Text = ""
            TextBox96.Text = ""

            TextBox46.Text = ""
            TextBox64.Text = ""
            TextBox63.Text = ""
            TextBox62.Text = ""
            TextBox61.Text = ""
            TextBox60.Text = ""
            TextBox59.Text = ""

            TextBox58.Text = ""
            TextBox57.Text = ""
            TextBox47.Text = ""
            TextBox2.Text = ""
            TextBox45.Text = ""
            TextBox43.Text = ""

            TextBox65.Text = ""
            TextBox66.Text = ""
            TextBox67.Text = ""
            TextBox69.Text = ""
            TextBox68.Text = ""

            TextBox38.Text = ""
            TextBox37.Text = ""
            TextBox71.Text = ""
            TextBox70.Text = ""
            TextBox72.Text = ""

            TextBox56.Text = ""
            TextBox55.Text = ""
            TextBox54.Text = ""
            TextBox53.Text = ""
            TextBox52.Text = ""
            TextBox51.Text = ""
            TextBox50.Text = ""
            TextBox49.Text = ""
            TextBox48.Text = ""
            ' Each radio button checked here is the one the save handler codes as 0, so a freshly
            ' reset form saves all these option codes as 0. For example, RadioButton58 gives rr58
            ' = 0.
            RadioButton60.Checked = True
            RadioButton58.Checked = True

            TextBox44.Text = ""
            TextBox40.Text = ""
            TextBox39.Text = ""
            TextBox42.Text = ""
            TextBox41.Text = ""
            RadioButton8.Checked = True
            TextBox17.Text = ""
            RadioButton1.Checked = True
            TextBox18.Text = ""
            RadioButton3.Checked = True
            TextBox19.Text = ""
            RadioButton5.Checked = True
            TextBox20.Text = ""
            RadioButton9.Checked = True
            TextBox21.Text = ""
            RadioButton11.Checked = True
            TextBox22.Text = ""
            RadioButton13.Checked = True
            TextBox23.Text = ""
            RadioButton15.Checked = True
            TextBox24.Text = ""
            RadioButton31.Checked = True
            TextBox25.Text = ""
            RadioButton29.Checked = True
            TextBox26.Text = ""
            RadioButton27.Checked = True
            TextBox27.Text = ""
            RadioButton25.Checked = True
            TextBox28.Text = ""
            RadioButton23.Checked = True
            TextBox29.Text = ""
            RadioButton21.Checked = True
            TextBox30.Text = ""
            RadioButton19.Checked = True
            TextBox31.Text = ""
            RadioButton17.Checked = True
            TextBox32.Text = ""
            RadioButton39.Checked = True
            TextBox36.Text = ""
            RadioButton37.Checked = True
            TextBox35.Text = ""
            RadioButton35.Checked = True
            TextBox34.Text = ""
            RadioButton33.Checked = True

            TextBox33.Text = ""

            TextBox78.Text = ""
            TextBox77.Text = ""
            TextBox76.Text = ""
            TextBox75.Text = ""
            TextBox74.Text = ""

            TextBox79.Text = ""
            TextBox73.Text = ""

            TextBox16.Text = ""
            TextBox15.Text = ""
            TextBox14.Text = ""
            TextBox9.Text = ""
            TextBox11.Text = ""
            TextBox10.Text = ""
            TextBox13.Text = ""
            TextBox12.Text = ""

            TextBox82.Text = ""
            TextBox81.Text = ""
            TextBox80.Text = ""

            TextBox83.Text = ""
            TextBox85.Text = ""
            TextBox84.Text = ""
            TextBox86.Text = ""

            TextBox89.Text = ""
            TextBox88.Text = ""


            TextBox87.Text = ""
            ' pp1 is used as a path prefix and the placeholder file name is appended to it.
            pht = pp1 + "dp1.png"

            ' Each call loads the file separately. If the file cannot be loaded, the exception
            ' jumps to the catch block: the text fields are already cleared by then, but the picok
            ' flags and the tab selection are not reset.
            PictureBox1.Image = Image.FromFile(pht)
            PictureBox2.Image = Image.FromFile(pht)
            PictureBox3.Image = Image.FromFile(pht)
            PictureBox4.Image = Image.FromFile(pht)
            PictureBox5.Image = Image.FromFile(pht)
            PictureBox7.Image = Image.FromFile(pht)
            PictureBox8.Image = Image.FromFile(pht)
            PictureBox9.Image = Image.FromFile(pht)
            PictureBox10.Image = Image.FromFile(pht)
            PictureBox11.Image = Nothing
            ' The nine picok flags are set back to "n" together with the placeholder images.
            picok = "n"
            picok1 = "n"
            picok2 = "n"
            picok3 = "n"
            picok4 = "n"
            picok5 = "n"
            picok6 = "n"
            picok7 = "n"
            picok8 = "n"

            TabControl1.SelectTab(TabPage7)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2280")
            Exit Sub
        End Try
    End Sub

    Private Sub RadioButton8_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton8.CheckedChanged

    End Sub
    ''' <summary>
    ''' Saves the form to cc1. It asks for confirmation, checks three required inputs, turns the
    ''' radio buttons into numeric codes, and then updates or inserts depending on whether Label8's
    ''' key already exists.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            Dim rr32 As Integer
            Dim rr41 As Integer

            ' Only OK continues. Cancel, or closing the dialog, exits before any check or write.
            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            ' The required inputs are checked in order: TextBox1, ComboBox4, then ComboBox3. The
            ' first empty one turns its label red and stops the save. Nothing here sets the label
            ' colours back.
            If TextBox1.Text = "" Then
                Label5.BackColor = Color.Red
                Exit Sub
            End If
            ' The " " written by the reset is not equal to "", so it passes this check.
            If ComboBox4.Text = "" Then
                Label4.BackColor = Color.Red
                Exit Sub
            End If
            If ComboBox3.Text = "" Then
                Label3.BackColor = Color.Red
                Exit Sub
            End If
            chekcmo()
            ' The same pattern is repeated for each option group below: the default button checked
            ' at reset gives 0, and any other choice gives 1.
            If RadioButton60.Checked = True Then
                rr60 = 0
            Else
                rr60 = 1
            End If
            ' rr58 is a three-way code: 0, 1 or 2. If none of the three buttons is checked, rr58
            ' is not a local variable and keeps whatever value it had from an earlier save.
            If RadioButton58.Checked = True Then
                rr58 = 0
            ElseIf RadioButton57.Checked = True Then
                rr58 = 1
            ElseIf RadioButton61.Checked = True Then
                rr58 = 2
            End If
            If RadioButton8.Checked = True Then
                rr8 = 0
            Else
                rr8 = 1
            End If
            If RadioButton1.Checked = True Then
                rr1 = 0
            Else
                rr1 = 1
            End If
            If RadioButton3.Checked = True Then
                rr3 = 0
            Else
                rr3 = 1
            End If
            If RadioButton5.Checked = True Then
                rr5 = 0
            Else
                rr5 = 1
            End If
            If RadioButton9.Checked = True Then
                rr9 = 0
            Else
                rr9 = 1
            End If
            If RadioButton11.Checked = True Then
                rr11 = 0
            Else
                rr11 = 1
            End If
            If RadioButton13.Checked = True Then
                rr13 = 0
            Else
                rr13 = 1
            End If
            If RadioButton15.Checked = True Then
                rr15 = 0
            Else
                rr15 = 1
            End If
            If RadioButton31.Checked = True Then
                rr31 = 0
            Else
                rr31 = 1
            End If
            If RadioButton29.Checked = True Then
                rr29 = 0
            Else
                rr29 = 1
            End If
            If RadioButton27.Checked = True Then
                rr27 = 0
            Else
                rr27 = 1
            End If
            If RadioButton25.Checked = True Then
                rr25 = 0
            Else
                rr25 = 1
            End If
            If RadioButton23.Checked = True Then
                rr23 = 0
            Else
                rr23 = 1
            End If
            If RadioButton21.Checked = True Then
                rr21 = 0
            Else
                rr21 = 1
            End If
            If RadioButton19.Checked = True Then
                rr19 = 0
            Else
                rr19 = 1
            End If
            If RadioButton17.Checked = True Then
                rr17 = 0
            Else
                rr17 = 1
            End If
            If RadioButton39.Checked = True Then
                rr39 = 0
            Else
                rr39 = 1
            End If
            If RadioButton37.Checked = True Then
                rr37 = 0
            Else
                rr37 = 1
            End If
            If RadioButton35.Checked = True Then
                rr35 = 0
            Else
                rr35 = 1
            End If
            If RadioButton33.Checked = True Then
                rr33 = 0
            Else
                rr33 = 1
            End If
            ' rr41 is local and starts at 0. So when neither button is checked it stores 0, the
            ' same as RadioButton42.
            If RadioButton41.Checked = True Then
                rr41 = 1

            ElseIf RadioButton42.Checked = True Then
                rr41 = 0

            End If


            ' The checkbox is coded the other way round from the radio defaults: checked gives 1
            ' and unchecked gives 0.
            If CheckBox1.Checked = True Then
                rr32 = 1
            Else
                rr32 = 0
            End If
            ' Val of an empty or non-numeric label gives 0, which falls into the first branch
            ' below.
            nnb = Val(Label8.Text)
            ' The zero prefix is chosen by the size of the number. For example, nnb = 42 takes the
            ' "000" branch, and values above 9999 get no prefix at all.
            If nnb <= 9 Then
                snnb = "0000" + nnb
            ElseIf nnb <= 99 Then
                snnb = "000" + nnb
            ElseIf nnb <= 999 Then
                snnb = "00" + nnb
            ElseIf nnb <= 9999 Then
                snnb = "0" + nnb
            Else
                snnb = nnb
            End If

            ' Only the row count is used. At least one match sends the save down the update
            ' branch; none sends it to the insert branch.
            strSQL3 = "select * from cc1 where taa01 = '" + snnb + "' "
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then

                ' update_record1 and insert_record50 receive the same argument list in the same
                ' order. A field added or moved in one call has to be mirrored in the other. The
                ' trailing empty strings fill the remaining parameters, and Label140, Label141 and
                ' Label145 are passed without trimming.
                update_record1("cc1", snnb, ComboBox4.Text.Trim, ComboBox3.Text.Trim, TextBox1.Text.Trim,
     TextBox91.Text.Trim, TextBox104.Text.Trim, Label140.Text, TextBox99.Text.Trim, TextBox98.Text.Trim,
     TextBox97.Text.Trim, TextBox96.Text.Trim,
     TextBox46.Text.Trim,
    TextBox64.Text.Trim, TextBox63.Text.Trim,
     TextBox62.Text.Trim, TextBox61.Text.Trim,
     TextBox60.Text.Trim, TextBox59.Text.Trim,
     TextBox2.Text.Trim,
     TextBox58.Text.Trim, TextBox57.Text.Trim,
     TextBox47.Text.Trim, TextBox45.Text.Trim, TextBox43.Text.Trim,
     TextBox65.Text.Trim,
     TextBox66.Text.Trim, TextBox67.Text.Trim,
     TextBox69.Text.Trim, TextBox68.Text.Trim,
     TextBox38.Text.Trim, TextBox37.Text.Trim,
TextBox71.Text.Trim,
TextBox70.Text.Trim,
TextBox72.Text.Trim,
TextBox56.Text.Trim,
TextBox55.Text.Trim, TextBox54.Text.Trim,
TextBox53.Text.Trim,
TextBox52.Text.Trim,
TextBox51.Text.Trim,
TextBox50.Text.Trim,
TextBox49.Text.Trim,
TextBox48.Text.Trim,
rr60,
rr58,
TextBox44.Text.Trim,
TextBox40.Text.Trim,
TextBox39.Text.Trim,
TextBox42.Text.Trim,
TextBox41.Text.Trim,
rr8,
TextBox17.Text.Trim,
rr1,
TextBox18.Text.Trim,
rr3,
TextBox19.Text.Trim,
rr5,
TextBox20.Text.Trim,
rr9,
TextBox21.Text.Trim,
rr11,
TextBox22.Text.Trim,
rr13,
TextBox23.Text.Trim,
rr15,
TextBox24.Text.Trim,
rr31,
TextBox25.Text.Trim,
rr29,
TextBox26.Text.Trim,
rr27,
TextBox27.Text.Trim,
rr25,
TextBox28.Text.Trim,
rr23,
TextBox29.Text.Trim,
rr21,
TextBox30.Text.Trim,
rr19,
TextBox31.Text.Trim,
rr17,
TextBox32.Text.Trim, rr39,
TextBox36.Text.Trim, rr37,
TextBox35.Text.Trim, rr35,
TextBox34.Text.Trim, rr33, TextBox33.Text.Trim,
TextBox78.Text.Trim,
TextBox77.Text.Trim,
TextBox76.Text.Trim,
TextBox75.Text.Trim,
TextBox74.Text.Trim,
TextBox79.Text.Trim,
TextBox73.Text.Trim,
TextBox16.Text.Trim,
TextBox15.Text.Trim,
TextBox14.Text.Trim,
TextBox9.Text.Trim,
TextBox11.Text.Trim,
TextBox10.Text.Trim,
TextBox13.Text.Trim,
TextBox12.Text.Trim,
TextBox82.Text.Trim,
TextBox81.Text.Trim,
TextBox80.Text.Trim,
TextBox83.Text.Trim,
TextBox85.Text.Trim,
TextBox84.Text.Trim,
TextBox86.Text.Trim,
TextBox89.Text.Trim,
TextBox88.Text.Trim,
TextBox87.Text.Trim,
rr32, rr41,
TextBox4.Text.Trim,
TextBox3.Text.Trim,
Label141.Text, Label145.Text, "", "", "", "", "", "", "", "", "", "",
"", "", "", "", "", "", "", "", "", "",
"", "", "", "", "", "",
                                "", "", "", "", "", "",
                                "", "", "", "", "", "",
                                "", "", "", "", "", "",
                                "", "", "", "", "", "",
                                "", "", "", "", "", "",
                                "", "", "", "", "", "",
                                "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")


                ' pr_photo is called in both branches only after the row has been written.
                pr_photo()
                MsgBox("تم تعديل البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            Else
                ' The insert key is recomputed from cc1's current last row, not taken from Label8.
                ' If the last taa01 is 41, the new row gets 42 whatever Label8 shows.
                strSQL2 = "select * from cc1 order by taa01"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    nnb = Val(data_row2("taa01"))
                    nnb = nnb + 1
                Else
                    nnb = 1
                End If
                If nnb <= 9 Then
                    snnb = "0000" + nnb
                ElseIf nnb <= 99 Then
                    snnb = "000" + nnb
                ElseIf nnb <= 999 Then
                    snnb = "00" + nnb
                ElseIf nnb <= 9999 Then
                    snnb = "0" + nnb
                Else
                    snnb = nnb
                End If

                ' Same argument order as the update call above, with the recomputed snnb as the
                ' key.
                insert_record50("cc1", snnb, ComboBox4.Text.Trim, ComboBox3.Text.Trim, TextBox1.Text.Trim,
     TextBox91.Text.Trim, TextBox104.Text.Trim, Label140.Text, TextBox99.Text.Trim, TextBox98.Text.Trim,
     TextBox97.Text.Trim, TextBox96.Text.Trim,
     TextBox46.Text.Trim,
    TextBox64.Text.Trim, TextBox63.Text.Trim,
     TextBox62.Text.Trim, TextBox61.Text.Trim,
     TextBox60.Text.Trim, TextBox59.Text.Trim,
     TextBox2.Text.Trim,
     TextBox58.Text.Trim, TextBox57.Text.Trim,
     TextBox47.Text.Trim, TextBox45.Text.Trim, TextBox43.Text.Trim,
     TextBox65.Text.Trim,
     TextBox66.Text.Trim, TextBox67.Text.Trim,
     TextBox69.Text.Trim, TextBox68.Text.Trim,
     TextBox38.Text.Trim, TextBox37.Text.Trim,
TextBox71.Text.Trim,
TextBox70.Text.Trim,
TextBox72.Text.Trim,
TextBox56.Text.Trim,
TextBox55.Text.Trim, TextBox54.Text.Trim,
TextBox53.Text.Trim,
TextBox52.Text.Trim,
TextBox51.Text.Trim,
TextBox50.Text.Trim,
TextBox49.Text.Trim,
TextBox48.Text.Trim, rr60,
rr58,
TextBox44.Text.Trim,
TextBox40.Text.Trim,
TextBox39.Text.Trim,
TextBox42.Text.Trim,
TextBox41.Text.Trim,
rr8,
TextBox17.Text.Trim,
rr1,
TextBox18.Text.Trim,
rr3,
TextBox19.Text.Trim,
rr5,
TextBox20.Text.Trim,
rr9,
TextBox21.Text.Trim,
rr11,
TextBox22.Text.Trim,
rr13,
TextBox23.Text.Trim,
rr15,
TextBox24.Text.Trim,
rr31,
TextBox25.Text.Trim,
rr29,
TextBox26.Text.Trim,
rr27,
TextBox27.Text.Trim,
rr25,
TextBox28.Text.Trim,
rr23,
TextBox29.Text.Trim,
rr21,
TextBox30.Text.Trim,
rr19,
TextBox31.Text.Trim,
rr17,
TextBox32.Text.Trim, rr39,
TextBox36.Text.Trim, rr37,
TextBox35.Text.Trim, rr35,
TextBox34.Text.Trim, rr33, TextBox33.Text.Trim,
TextBox78.Text.Trim,
TextBox77.Text.Trim,
TextBox76.Text.Trim,
TextBox75.Text.Trim,
TextBox74.Text.Trim,
TextBox79.Text.Trim,
TextBox73.Text.Trim,
TextBox16.Text.Trim,
TextBox15.Text.Trim,
TextBox14.Text.Trim,
TextBox9.Text.Trim,
TextBox11.Text.Trim,
TextBox10.Text.Trim,
TextBox13.Text.Trim,
TextBox12.Text.Trim,
TextBox82.Text.Trim,
TextBox81.Text.Trim,
TextBox80.Text.Trim,
TextBox83.Text.Trim,
TextBox85.Text.Trim,
TextBox84.Text.Trim,
TextBox86.Text.Trim,
TextBox89.Text.Trim,
TextBox88.Text.Trim,
TextBox87.Text.Trim,
rr32, rr41,
TextBox4.Text.Trim,
TextBox3.Text.Trim, Label141.Text, Label145.Text, "", "", "", "", "", "", "", "", "", "",
"", "", "", "", "", "", "", "", "", "",
"", "", "", "", "", "",
                                "", "", "", "", "", "",
                                "", "", "", "", "", "",
                                "", "", "", "", "", "",
                                "", "", "", "", "", "",
                                "", "", "", "", "", "",
                                "", "", "", "", "", "",
                                "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                pr_photo()
                MsgBox("تم اضافة البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ' After an insert, the form is reset for the next card and Label8 shows the
                ' following number. After an update, the edited values stay on screen.
                ToolStripButton1_Click(sender, e)
            End If
            ' Runs after both branches to refresh the combo lists.
            lod_c1()
        Catch ex As Exception
            ' A failure after the row is written, for example in pr_photo, still leaves that row
            ' saved. In that case the success message and the reset are skipped.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2281")
            Exit Sub
        End Try

    End Sub

End Class
