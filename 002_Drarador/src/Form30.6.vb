' Resets the form for a new entry and is driven entirely by the ToolStripButton13 click handler.
' It first reads drarador014 rows whose taa02 equals the Case1 value and loads ComboBox3 with
' their distinct taa04 values. It then reads the same rows again, ordered by taa01, and shows one
' more than the last row's taa01 as the next number. After that it puts a long list of checkboxes,
' text boxes, labels and toggle buttons back to fixed defaults. The queries, data sets, taab, boi
' and the cli flags are fields declared outside this method, so other handlers of the form see the
' values written here.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic.Devices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management
Imports System.IO.Ports
Imports DesktopSerialIO
Imports QRCoder
Imports System.Drawing.Imaging
Imports System.Web


Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the two lookups in order, then the control reset, all inside one Try block, so a
    ''' failure at any step skips every step after it.
    ''' </summary>
    Private Sub ToolStripButton13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        Dim Kodas As String
        Dim Paz As String
        Try
            ' The same Case1 value filters both queries below and is joined straight into the SQL
            ' text, so both lookups always see the same set of rows.
            Dim Case1 As String = "سند"
            ' The list is emptied before it is refilled, so clicking the button again reloads the
            ' values instead of adding them a second time.
            ComboBox3.Items.Clear()
            ' Sorting by taa04 puts equal values next to each other, and the loop below depends on
            ' that to drop duplicates.
            strSQL16 = "select * from drarador014 where taa02= '" & Case1 & "' order by taa04"
            data_adapter16 = New System.Data.SqlClient.SqlDataAdapter(strSQL16, CSUD)
            data_set16 = New DataSet
            data_adapter16.Fill(data_set16)
            ' kk16 is the last row index, so it is -1 when no row matches and the For loop then
            ' does not run, which leaves ComboBox3 empty.
            kk16 = data_set16.Tables(0).Rows.Count - 1
            For K As Integer = 0 To kk16
                data_row16 = data_set16.Tables(0).Rows(K)
                ' The first row is always added and seeds Paz, so the later rows have a previous
                ' value to compare against.
                If K = 0 Then
                    ' The field is assigned to a String, so a null taa04 raises a conversion error
                    ' that the Catch block reports.
                    Kodas = data_row16("taa04")
                    ComboBox3.Items.Add(Kodas)
                    Paz = Kodas
                Else
                    Kodas = data_row16("taa04")

                    ' Each value is compared only with the one added just before it. For example,
                    ' sorted values A, A, B, B, C give the list A, B, C.
                    If Kodas <> Paz Then
                        ComboBox3.Items.Add(Kodas)
                        Paz = Kodas
                    End If

                End If


            Next K
            ' The combo box text is cleared, so no item is preselected after the reload.
            ComboBox3.Text = ""
            ' Sorting by taa01 makes the last row carry the highest taa01 under that column's sort
            ' order, and that row alone sets the next number.
            strSQL10 = "select * from drarador014 where taa02= '" & Case1 & "' order by taa01 "
            data_adapter10 = New System.Data.SqlClient.SqlDataAdapter(strSQL10, CSUD)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            kk10 = data_set10.Tables(0).Rows.Count - 1
            ' For example, matching rows with taa01 values 1, 2 and 7 give taab = 8. With no
            ' matching rows, kk10 is -1 and taab falls back to 1.
            If kk10 >= 0 Then
                data_row10 = data_set10.Tables(0).Rows(kk10)
                taab = data_row10("taa01")
                taab += 1
            Else
                taab = 1
            End If
            ' The computed next number is shown in the toolbar text box.
            ToolStripTextBox2.Text = taab

            ' boi is set to "n" here and is left for other code of the form to read.
            boi = "n"
            ToolStripLabel8.Visible = False
            ComboBox3.Text = ""
            TextBox14.Text = ""
            ' Every listed checkbox is unchecked, so no option carries over from the previous
            ' entry.
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
            CheckBox6.Checked = False
            CheckBox48.Checked = False
            CheckBox7.Checked = False
            CheckBox8.Checked = False
            CheckBox9.Checked = False
            CheckBox10.Checked = False
            CheckBox11.Checked = False
            CheckBox12.Checked = False
            CheckBox13.Checked = False
            CheckBox14.Checked = False
            CheckBox15.Checked = False
            CheckBox51.Checked = False
            CheckBox52.Checked = False
            CheckBox53.Checked = False
            ' Three text boxes are emptied, while the groups below are filled with numeric
            ' defaults instead.
            TextBox66.Text = ""
            TextBox71.Text = ""
            TextBox76.Text = ""
            ' The first group of eighteen text boxes defaults to "30". The next three groups, also
            ' eighteen each, default to "10".
            TextBox15.Text = "30"
            TextBox17.Text = "30"
            TextBox22.Text = "30"
            TextBox27.Text = "30"
            TextBox32.Text = "30"
            TextBox37.Text = "30"
            TextBox123.Text = "30"
            TextBox42.Text = "30"
            TextBox47.Text = "30"
            TextBox52.Text = "30"
            TextBox57.Text = "30"
            TextBox62.Text = "30"
            TextBox67.Text = "30"
            TextBox72.Text = "30"
            TextBox77.Text = "30"
            TextBox190.Text = "30"
            TextBox186.Text = "30"
            TextBox182.Text = "30"

            ' Second group of eighteen text boxes, each set to "10".
            TextBox16.Text = "10"
            TextBox18.Text = "10"
            TextBox23.Text = "10"
            TextBox28.Text = "10"
            TextBox33.Text = "10"
            TextBox38.Text = "10"
            TextBox127.Text = "10"
            TextBox43.Text = "10"
            TextBox48.Text = "10"
            TextBox53.Text = "10"
            TextBox58.Text = "10"
            TextBox63.Text = "10"
            TextBox68.Text = "10"
            TextBox73.Text = "10"
            TextBox78.Text = "10"
            TextBox191.Text = "10"
            TextBox187.Text = "10"
            TextBox183.Text = "10"

            ' Third group of eighteen text boxes, each set to "10".
            TextBox13.Text = "10"
            TextBox10.Text = "10"
            TextBox20.Text = "10"
            TextBox25.Text = "10"
            TextBox30.Text = "10"
            TextBox35.Text = "10"
            TextBox119.Text = "10"
            TextBox40.Text = "10"
            TextBox45.Text = "10"
            TextBox50.Text = "10"
            TextBox55.Text = "10"
            TextBox60.Text = "10"
            TextBox65.Text = "10"
            TextBox70.Text = "10"
            TextBox75.Text = "10"
            TextBox189.Text = "10"
            TextBox185.Text = "10"
            TextBox181.Text = "10"

            ' Fourth group of eighteen text boxes, each set to "10".
            TextBox12.Text = "10"
            TextBox9.Text = "10"
            TextBox19.Text = "10"
            TextBox24.Text = "10"
            TextBox29.Text = "10"
            TextBox34.Text = "10"
            TextBox115.Text = "10"
            TextBox39.Text = "10"
            TextBox44.Text = "10"
            TextBox49.Text = "10"
            TextBox54.Text = "10"
            TextBox59.Text = "10"
            TextBox64.Text = "10"
            TextBox69.Text = "10"
            TextBox74.Text = "10"
            TextBox188.Text = "10"
            TextBox184.Text = "10"
            TextBox180.Text = "10"

            ' Eighteen labels show the text "Arial", and the block that follows gives eighteen
            ' labels the value "12".
            Label17.Text = "Arial"
            Label20.Text = "Arial"
            Label23.Text = "Arial"
            Label25.Text = "Arial"
            Label27.Text = "Arial"
            Label29.Text = "Arial"
            Label113.Text = "Arial"
            Label31.Text = "Arial"
            Label33.Text = "Arial"
            Label35.Text = "Arial"
            Label37.Text = "Arial"
            Label39.Text = "Arial"
            Label41.Text = "Arial"
            Label43.Text = "Arial"
            Label45.Text = "Arial"
            Label123.Text = "Arial"
            Label121.Text = "Arial"
            Label119.Text = "Arial"

            Label18.Text = "12"
            Label13.Text = "12"
            Label22.Text = "12"
            Label24.Text = "12"
            Label26.Text = "12"
            Label28.Text = "12"
            Label112.Text = "12"
            Label30.Text = "12"
            Label32.Text = "12"
            Label34.Text = "12"
            Label36.Text = "12"
            Label38.Text = "12"
            Label40.Text = "12"
            Label42.Text = "12"
            Label44.Text = "12"
            Label122.Text = "12"
            Label120.Text = "12"
            Label118.Text = "12"

            ' Each cli flag is paired with the button of the same number. A flag of 0 together
            ' with a transparent back color is the cleared state given to every button in this
            ' block.
            cli4 = 0
            Button4.BackColor = Color.Transparent
            cli5 = 0
            Button5.BackColor = Color.Transparent
            cli6 = 0
            Button6.BackColor = Color.Transparent
            cli9 = 0
            Button9.BackColor = Color.Transparent
            cli8 = 0
            Button8.BackColor = Color.Transparent
            cli7 = 0
            Button7.BackColor = Color.Transparent
            cli13 = 0
            Button13.BackColor = Color.Transparent
            cli12 = 0
            Button12.BackColor = Color.Transparent
            cli11 = 0
            Button11.BackColor = Color.Transparent
            cli17 = 0
            Button17.BackColor = Color.Transparent
            cli16 = 0
            Button16.BackColor = Color.Transparent
            cli15 = 0
            Button15.BackColor = Color.Transparent

            ' The same cleared state goes on for the next run of flag and button pairs.
            cli21 = 0
            Button21.BackColor = Color.Transparent
            cli20 = 0
            Button20.BackColor = Color.Transparent
            cli19 = 0
            Button19.BackColor = Color.Transparent
            cli25 = 0
            Button25.BackColor = Color.Transparent
            cli24 = 0
            Button24.BackColor = Color.Transparent
            cli23 = 0
            Button23.BackColor = Color.Transparent
            cli322 = 0
            Button322.BackColor = Color.Transparent
            cli321 = 0
            Button321.BackColor = Color.Transparent
            cli320 = 0
            Button320.BackColor = Color.Transparent
            cli29 = 0
            Button29.BackColor = Color.Transparent
            cli28 = 0
            Button28.BackColor = Color.Transparent
            cli27 = 0
            Button27.BackColor = Color.Transparent
            cli33 = 0
            Button33.BackColor = Color.Transparent
            cli32 = 0
            Button32.BackColor = Color.Transparent
            cli31 = 0
            Button31.BackColor = Color.Transparent
            cli37 = 0
            Button37.BackColor = Color.Transparent
            cli36 = 0
            Button36.BackColor = Color.Transparent
            cli35 = 0
            Button35.BackColor = Color.Transparent
            cli41 = 0
            Button41.BackColor = Color.Transparent
            cli40 = 0
            Button40.BackColor = Color.Transparent
            cli39 = 0
            Button39.BackColor = Color.Transparent
            cli45 = 0
            Button45.BackColor = Color.Transparent
            cli44 = 0
            Button44.BackColor = Color.Transparent
            cli43 = 0
            Button43.BackColor = Color.Transparent
            cli49 = 0
            Button49.BackColor = Color.Transparent
            cli48 = 0
            Button48.BackColor = Color.Transparent
            cli47 = 0
            Button47.BackColor = Color.Transparent
            cli53 = 0
            Button53.BackColor = Color.Transparent
            cli52 = 0
            Button52.BackColor = Color.Transparent
            cli51 = 0
            Button51.BackColor = Color.Transparent
            cli57 = 0
            Button57.BackColor = Color.Transparent
            cli56 = 0
            Button56.BackColor = Color.Transparent
            cli55 = 0
            Button55.BackColor = Color.Transparent
            cli348 = 0
            Button348.BackColor = Color.Transparent
            cli347 = 0
            Button347.BackColor = Color.Transparent
            cli346 = 0
            Button346.BackColor = Color.Transparent

            ' The last pairs in the cleared run are reset the same way.
            cli344 = 0
            Button344.BackColor = Color.Transparent
            cli343 = 0
            Button343.BackColor = Color.Transparent
            cli342 = 0
            Button342.BackColor = Color.Transparent
            cli340 = 0
            Button340.BackColor = Color.Transparent
            cli339 = 0
            Button339.BackColor = Color.Transparent
            cli338 = 0
            Button338.BackColor = Color.Transparent


            ' From here on, buttons come in groups of three. The highest-numbered button gets cli
            ' = 1 and a gold back color, and its two neighbours are made transparent. For example,
            ' Button70 becomes gold while Button69 and Button68 lose their color. Only the flag of
            ' the gold button is written, so the flags of the two neighbours keep whatever values
            ' they had.
            cli70 = 1
            Button70.BackColor = Color.Gold
            Button69.BackColor = Color.Transparent
            Button68.BackColor = Color.Transparent

            ' Same three-button default: Button61 is selected and Button60 and Button59 are
            ' cleared.
            cli61 = 1
            Button61.BackColor = Color.Gold
            Button60.BackColor = Color.Transparent
            Button59.BackColor = Color.Transparent

            cli64 = 1
            Button64.BackColor = Color.Gold
            Button63.BackColor = Color.Transparent
            Button62.BackColor = Color.Transparent

            cli76 = 1
            Button76.BackColor = Color.Gold
            Button75.BackColor = Color.Transparent
            Button74.BackColor = Color.Transparent

            cli73 = 1
            Button73.BackColor = Color.Gold
            Button72.BackColor = Color.Transparent
            Button71.BackColor = Color.Transparent

            cli67 = 1
            Button67.BackColor = Color.Gold
            Button66.BackColor = Color.Transparent
            Button65.BackColor = Color.Transparent

            cli319 = 1
            Button319.BackColor = Color.Gold
            Button318.BackColor = Color.Transparent
            Button317.BackColor = Color.Transparent

            ' Same pattern for the group headed by Button94.
            cli94 = 1
            Button94.BackColor = Color.Gold
            Button93.BackColor = Color.Transparent
            Button92.BackColor = Color.Transparent

            cli91 = 1
            Button91.BackColor = Color.Gold
            Button90.BackColor = Color.Transparent
            Button89.BackColor = Color.Transparent

            cli88 = 1
            Button88.BackColor = Color.Gold
            Button87.BackColor = Color.Transparent
            Button86.BackColor = Color.Transparent

            cli85 = 1
            Button85.BackColor = Color.Gold
            Button84.BackColor = Color.Transparent
            Button83.BackColor = Color.Transparent

            cli82 = 1
            Button82.BackColor = Color.Gold
            Button81.BackColor = Color.Transparent
            Button80.BackColor = Color.Transparent

            ' The groups headed by Button358, Button355 and Button352 follow the same rule,
            ' written without blank lines between them.
            cli358 = 1
            Button358.BackColor = Color.Gold
            Button357.BackColor = Color.Transparent
            Button356.BackColor = Color.Transparent
            cli355 = 1
            Button355.BackColor = Color.Gold
            Button354.BackColor = Color.Transparent
            Button353.BackColor = Color.Transparent
            cli352 = 1
            Button352.BackColor = Color.Gold
            Button351.BackColor = Color.Transparent
            Button350.BackColor = Color.Transparent
            ' Group headed by Button79, using the same selected-first default.
            cli79 = 1
            Button79.BackColor = Color.Gold
            Button78.BackColor = Color.Transparent
            Button77.BackColor = Color.Transparent

            ' Group headed by Button100, using the same pattern.
            cli100 = 1
            Button100.BackColor = Color.Gold
            Button99.BackColor = Color.Transparent
            Button98.BackColor = Color.Transparent

            ' Last group: Button97 is selected and Button96 and Button95 are cleared, which ends
            ' the reset.
            cli97 = 1
            Button97.BackColor = Color.Gold
            Button96.BackColor = Color.Transparent
            Button95.BackColor = Color.Transparent

        Catch ex As Exception
            ' Any failure is shown as a message box, for example a database error in either Fill
            ' call or a null taa04 that cannot be converted. Controls after the failing step keep
            ' their old values, so the form can be left only partly reset.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2690")
        End Try
    End Sub

End Class
