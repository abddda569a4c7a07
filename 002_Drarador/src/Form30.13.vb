' Sets up the reset action of a form that designs invoice layouts. A single click handler reads
' one table twice: once to list the distinct saved layout names and once to find the highest
' layout number. It then returns the form's controls to fixed defaults. The handler uses state it
' does not declare itself. This includes CSUD, the connection argument, plus adapter, dataset, row
' and counter variables, and a large set of numeric flags named cli plus a number, each set next
' to the button with the same number. Order matters in three places: the name list is cleared
' before it is refilled, the next number is chosen only after checking whether any rows came back,
' and the tabs are switched last.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System
Imports CrystalDecisions.Windows.Forms
Imports System.Management
Imports JbsaPrintDataGridView
Imports System.Drawing
Imports System.Drawing.Printing
Imports WbemScripting

Partial Public Class Form30
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Resets the invoice layout designer to a blank layout. It fills the list of saved layout
    ''' names, proposes the next free layout number, and returns every field setting and alignment
    ''' button to its default. The steps run in order inside one Try. If any step throws, the
    ''' remaining steps are skipped and the message box below is shown, so controls already reset
    ''' keep their new values and the rest keep their old ones.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' No exception leaves this handler. Database errors, conversion errors and index errors
        ' inside the block all end in the single Catch at the bottom.
        Try

            ' t_t_g is the only input to both WHERE clauses. Changing its value switches both the
            ' name list and the proposed number to another kind of layout at once.
            Dim t_t_g As String
            ' elm takes each row's layout name in turn as the loop walks the first query's rows.
            Dim elm As String
            ' ttime holds the last name added to ComboBox1. It has no value until row 0 assigns
            ' it, which is why the first row is handled in its own branch.
            Dim ttime As String


            ' Both queries below filter on this value, so the name list and the next number count
            ' only invoice layouts.
            t_t_g = "فاتورة"


            ' The label shows user_name as it stands at the moment of the reset. The value is not
            ' read again later in this method.
            ToolStripLabel4.Text = user_name


            ' A reset layout always starts on A4 paper.
            ComboBox5.Text = "A4"




            ' The list is cleared first so that pressing reset again does not append the names a
            ' second time.
            ComboBox1.Items.Clear()
            ' Ordering by taa04 places rows with the same layout name next to each other. The loop
            ' below depends on this to drop duplicates by comparing each row only with the one
            ' before it.
            strSQL17 = "select * from drarador014 where taa02= '" & t_t_g & "' order by taa04"
            ' Fill opens the connection itself if it is closed and closes it again afterwards, so
            ' no explicit Open or Close is needed here.
            data_adapter17 = New SqlClient.SqlDataAdapter(strSQL17, CSUD)
            ' A new DataSet is created on every reset. Fill adds rows to a table that already
            ' exists instead of replacing them, so reusing the previous DataSet would bring the
            ' earlier rows back and list their names again.
            data_set17 = New DataSet
            ' If the query fails, the exception is raised here and control jumps to the Catch.
            ' ComboBox1 has already been cleared by then, so it is left empty.
            data_adapter17.Fill(data_set17)
            ' Count minus one gives the index of the last row. With no rows it becomes -1, so the
            ' loop body never runs and the list stays empty.
            kk17 = data_set17.Tables(0).Rows.Count
            ' With three matching rows, kk17 goes from 3 to 2.
            kk17 = kk17 - 1
            ' The upper bound is read once, when the loop starts. With kk17 at 2, i takes the
            ' values 0, 1 and 2.
            For i = 0 To kk17
                ' data_row17 is not declared in this method, so after the loop it still refers to
                ' the last row that was read.
                data_row17 = data_set17.Tables(0).Rows(i)

                ' The first row is always added and becomes the comparison value for the next row.
                If i = 0 Then
                    ' A null taa04 cannot be converted to String, so a row with no name throws and
                    ' the reset stops in the Catch.
                    elm = data_row17.Item("taa04")
                    ' Row 0 has nothing before it to compare with, so its name is always the first
                    ' entry in the list.
                    ComboBox1.Items.Add(elm)
                    ' Seeding ttime here means that row 1 is compared with row 0's name.
                    ttime = elm

                Else
                    ' Later rows read the same column. A null name here also ends the reset in the
                    ' Catch, and only the names read before it stay in the list.
                    elm = data_row17.Item("taa04")

                    ' A name is added only when it differs from the previous row's name. For names
                    ' A, A, B, B, C the list becomes A, B, C. If the ordering were removed, A, B,
                    ' A would list A twice.
                    If elm <> ttime Then
                        ' Each new name is appended after the names already listed, so the list
                        ' follows the row order that the taa04 sort produced.
                        ComboBox1.Items.Add(elm)
                        ' ttime changes only when a new name is listed. For a repeated name it
                        ' would get the same value anyway, so the next comparison always uses the
                        ' previous row's name.
                        ttime = elm

                    End If


                End If
            Next
            ' Clearing the text means no saved layout appears selected after a reset.
            ComboBox1.Text = ""

            ' Ordering by taa01 makes the last row the one with the highest layout number, which
            ' is the only row read below.
            strSQL10 = "select * from drarador014 where taa02= '" & t_t_g & "' order by taa01 "
            ' The same table and filter are read again with a different sort order, into a
            ' separate adapter and DataSet. This lookup therefore does not depend on the name list
            ' built above.
            data_adapter10 = New SqlClient.SqlDataAdapter(strSQL10, CSUD)
            ' This is a fresh DataSet for the same reason as data_set17: rows from an earlier
            ' reset must not remain in Tables(0).
            data_set10 = New DataSet
            ' A failure here also ends in the Catch. ComboBox1 is already filled at this point,
            ' but ToolStripTextBox1 keeps its old number.
            data_adapter10.Fill(data_set10)
            ' Rows.Count is the number of saved invoice layouts, duplicates of the same name
            ' included.
            kk10 = data_set10.Tables(0).Rows.Count
            ' Three rows give kk10 = 2. No rows give -1, which the check below handles.
            kk10 = kk10 - 1
            ' An empty result leaves kk10 at -1. Reading Rows(-1) would throw, so that case takes
            ' the Else branch.
            If kk10 >= 0 Then
                ' With ascending order, the row at index kk10 holds the largest taa01. Layout
                ' numbers 3, 7 and 5 come back as 3, 5, 7, and index 2 reads 7.
                data_row10 = data_set10.Tables(0).Rows(kk10)
                ' taab is not declared here, so the value stays in place after the handler ends.
                taab = data_row10.Item("taa01")
                ' The proposed number is one past the highest saved one. If the saved numbers are
                ' 1, 2 and 5, this gives 6, not 4, so gaps are never reused.
                taab = taab + 1
            Else
                ' The first layout ever saved for invoices is proposed as number 1.
                taab = 1

            End If
            ' The proposed number is only shown here. Nothing is written to the database by this
            ' method.
            ToolStripTextBox1.Text = taab


            ' This reads the first item. An empty ComboBox6 throws here, and everything after this
            ' line is skipped.
            ComboBox6.Text = ComboBox6.Items(0)
            ' boi1 is set to "n" on every reset and is not read anywhere else in this method.
            boi1 = "n"

            ' These four captions come from variables. Their boxes are unchecked further down
            ' along with the rest.
            CheckBox75.Text = m_sdis_r
            CheckBox74.Text = m_tran_rs
            CheckBox73.Text = rs_not
            CheckBox72.Text = f_not

            ' Hidden on reset. Clearing the combo text, TextBox3 and Label138 here also removes
            ' what was shown for any previously loaded layout.
            ToolStripLabel5.Visible = False
            ' Only the shown text is emptied. The names added to ComboBox1's item list earlier
            ' stay available for selection.
            ComboBox1.Text = ""
            TextBox3.Text = ""
            Label138.Text = ""

            ' TextBox95 gets its default "20" here, apart from the long block of field defaults
            ' further down.
            TextBox95.Text = "20"

            ' Every option checkbox starts cleared, whatever the previously loaded layout had.
            CheckBox16.Checked = False
            CheckBox17.Checked = False
            CheckBox18.Checked = False
            CheckBox19.Checked = False
            CheckBox20.Checked = False
            CheckBox46.Checked = False
            CheckBox21.Checked = False
            CheckBox22.Checked = False
            CheckBox23.Checked = False
            CheckBox24.Checked = False
            CheckBox25.Checked = False
            CheckBox26.Checked = False
            CheckBox27.Checked = False
            CheckBox28.Checked = False
            CheckBox29.Checked = False
            CheckBox30.Checked = False
            CheckBox31.Checked = False
            CheckBox32.Checked = False
            CheckBox33.Checked = False
            CheckBox34.Checked = False
            CheckBox35.Checked = False
            CheckBox36.Checked = False
            CheckBox37.Checked = False
            CheckBox47.Checked = False
            CheckBox38.Checked = False
            CheckBox39.Checked = False
            CheckBox40.Checked = False
            CheckBox41.Checked = False
            CheckBox42.Checked = False
            CheckBox43.Checked = False
            CheckBox44.Checked = False
            CheckBox45.Checked = False
            CheckBox49.Checked = False
            CheckBox50.Checked = False

            ' CheckBox48, 51, 52 and 53 are not assigned anywhere in this method, and neither is
            ' CheckBox87 further down. A reset leaves their checked state as it was.
            CheckBox54.Checked = False
            CheckBox55.Checked = False
            CheckBox56.Checked = False
            CheckBox57.Checked = False
            CheckBox58.Checked = False
            CheckBox59.Checked = False
            CheckBox60.Checked = False
            CheckBox61.Checked = False
            CheckBox62.Checked = False
            CheckBox63.Checked = False
            CheckBox64.Checked = False
            CheckBox65.Checked = False
            CheckBox66.Checked = False
            CheckBox67.Checked = False
            CheckBox68.Checked = False
            CheckBox69.Checked = False
            CheckBox70.Checked = False
            CheckBox71.Checked = False
            ' These are the same four boxes whose captions were set above. Only their checked
            ' state is reset here.
            CheckBox75.Checked = False
            CheckBox74.Checked = False
            CheckBox73.Checked = False
            CheckBox72.Checked = False

            ' This group runs in mixed order, 80 down to 76, then 81 upward. Each line sets a
            ' separate control, so the order has no effect on the result.
            CheckBox80.Checked = False
            CheckBox79.Checked = False
            CheckBox78.Checked = False
            CheckBox77.Checked = False
            CheckBox76.Checked = False
            CheckBox81.Checked = False
            CheckBox82.Checked = False
            CheckBox83.Checked = False
            CheckBox86.Checked = False
            CheckBox85.Checked = False
            CheckBox84.Checked = False
            CheckBox88.Checked = False
            CheckBox89.Checked = False
            CheckBox90.Checked = False
            CheckBox91.Checked = False


            ' These boxes are emptied rather than given a default number.
            TextBox105.Text = ""
            ' These six boxes are the only field boxes in the reset that start empty. Every other
            ' field box receives a number.
            TextBox125.Text = ""
            TextBox167.Text = ""
            TextBox304.Text = ""
            TextBox299.Text = ""
            TextBox294.Text = ""

            ' From here to the font labels, each field box receives a fixed default as text, for
            ' example "40" or "10". The value does not depend on the layout that was loaded
            ' before, so editing a default here changes every new layout.
            TextBox4.Text = "40"
            TextBox11.Text = "20"
            TextBox31.Text = "50"
            TextBox51.Text = "60"
            TextBox172.Text = "20"


            ' The defaults are assigned as strings, so "20" is text. Nothing in this method parses
            ' the values or checks their range.
            TextBox80.Text = "20"
            TextBox84.Text = "30"
            TextBox88.Text = "20"
            TextBox92.Text = "20"
            TextBox96.Text = "40"

            ' Most boxes in this run get "20". TextBox112 and TextBox124 get "10".
            TextBox100.Text = "20"
            TextBox104.Text = "20"
            TextBox108.Text = "20"
            TextBox112.Text = "10"
            TextBox116.Text = "20"
            TextBox120.Text = "20"
            TextBox124.Text = "10"
            TextBox128.Text = "20"
            TextBox132.Text = "20"
            TextBox136.Text = "20"
            TextBox140.Text = "20"
            TextBox144.Text = "20"


            ' TextBox152 is the one box in this group set to "60". TextBox107 gets "20" and the
            ' remaining four get "30".
            TextBox107.Text = "20"
            TextBox148.Text = "30"
            TextBox152.Text = "60"
            TextBox156.Text = "30"
            TextBox160.Text = "30"
            TextBox164.Text = "30"


            ' All five boxes in this group share the default "40".
            TextBox109.Text = "40"
            TextBox129.Text = "40"
            TextBox168.Text = "40"
            TextBox174.Text = "40"
            TextBox178.Text = "40"

            ' The first seven boxes here get "20". The last two, TextBox208 and TextBox309, get
            ' "60".
            TextBox193.Text = "20"
            TextBox195.Text = "20"
            TextBox197.Text = "20"
            TextBox199.Text = "20"
            TextBox201.Text = "20"
            TextBox203.Text = "20"
            TextBox205.Text = "20"
            TextBox208.Text = "60"
            TextBox309.Text = "60"

            ' The first four boxes of this group differ, with "20", "60", "10" and "25". From
            ' TextBox222 through TextBox284, every box is "30".
            TextBox211.Text = "20"
            TextBox214.Text = "60"
            TextBox219.Text = "10"
            TextBox223.Text = "25"
            TextBox222.Text = "30"
            TextBox314.Text = "30"
            TextBox322.Text = "30"
            TextBox228.Text = "30"
            TextBox232.Text = "30"
            TextBox236.Text = "30"
            TextBox240.Text = "30"
            TextBox244.Text = "30"
            TextBox260.Text = "30"
            TextBox256.Text = "30"
            TextBox252.Text = "30"
            TextBox248.Text = "30"
            TextBox280.Text = "30"
            TextBox276.Text = "30"
            TextBox272.Text = "30"
            TextBox268.Text = "30"
            TextBox264.Text = "30"
            TextBox284.Text = "30"

            TextBox286.Text = "30"
            TextBox289.Text = "30"
            TextBox305.Text = "30"

            TextBox300.Text = "30"
            TextBox295.Text = "30"
            TextBox311.Text = "30"
            TextBox319.Text = "30"


            ' In this block every box gets "10", apart from TextBox320 at its end.
            TextBox5.Text = "10"
            TextBox21.Text = "10"
            TextBox36.Text = "10"
            TextBox56.Text = "10"
            TextBox173.Text = "10"

            TextBox81.Text = "10"
            TextBox85.Text = "10"
            TextBox89.Text = "10"
            TextBox93.Text = "10"
            TextBox141.Text = "10"
            TextBox145.Text = "10"
            TextBox111.Text = "10"
            TextBox149.Text = "10"
            TextBox153.Text = "10"
            TextBox157.Text = "10"
            TextBox161.Text = "10"
            TextBox165.Text = "10"
            TextBox113.Text = "10"
            TextBox133.Text = "10"
            TextBox169.Text = "10"
            TextBox179.Text = "10"
            TextBox175.Text = "10"

            TextBox209.Text = "10"
            TextBox310.Text = "10"
            TextBox215.Text = "10"
            TextBox224.Text = "10"
            TextBox225.Text = "10"
            TextBox313.Text = "10"
            TextBox321.Text = "10"
            TextBox229.Text = "10"
            TextBox233.Text = "10"
            TextBox237.Text = "10"
            TextBox241.Text = "10"
            TextBox245.Text = "10"
            TextBox261.Text = "10"
            TextBox257.Text = "10"
            TextBox253.Text = "10"
            TextBox249.Text = "10"
            TextBox281.Text = "10"
            TextBox277.Text = "10"
            TextBox273.Text = "10"
            TextBox269.Text = "10"
            TextBox265.Text = "10"
            TextBox285.Text = "10"
            TextBox288.Text = "10"
            TextBox306.Text = "10"

            TextBox301.Text = "10"
            TextBox296.Text = "10"
            ' TextBox320 gets "30", not the "10" given to the boxes just before it.
            TextBox320.Text = "30"


            '=============================================================== العمود الاول ===========================
            TextBox2.Text = "30"
            ' Every box in this block is given "30", with the single exception of TextBox221
            ' further down.
            TextBox7.Text = "30"
            TextBox26.Text = "30"
            TextBox46.Text = "30"
            TextBox171.Text = "30"


            TextBox79.Text = "30"
            TextBox83.Text = "30"
            TextBox87.Text = "30"
            TextBox91.Text = "30"
            TextBox139.Text = "30"
            TextBox143.Text = "30"
            TextBox103.Text = "30"
            TextBox147.Text = "30"
            TextBox151.Text = "30"
            TextBox155.Text = "30"
            TextBox159.Text = "30"
            TextBox163.Text = "30"
            TextBox101.Text = "30"
            TextBox121.Text = "30"
            TextBox166.Text = "30"
            TextBox177.Text = "30"
            TextBox135.Text = "30"

            TextBox207.Text = "30"
            TextBox308.Text = "30"
            TextBox213.Text = "30"
            TextBox220.Text = "30"

            ' This box alone in the block gets "260" instead of "30". Keep the value as it is when
            ' editing the block.
            TextBox221.Text = "260"
            TextBox315.Text = "30"
            TextBox323.Text = "30"
            TextBox227.Text = "30"
            TextBox231.Text = "30"
            TextBox235.Text = "30"
            TextBox239.Text = "30"
            TextBox243.Text = "30"
            TextBox259.Text = "30"
            TextBox255.Text = "30"
            TextBox251.Text = "30"
            TextBox247.Text = "30"
            TextBox279.Text = "30"
            TextBox275.Text = "30"
            TextBox271.Text = "30"
            TextBox267.Text = "30"
            TextBox263.Text = "30"
            TextBox283.Text = "30"

            TextBox290.Text = "30"
            TextBox303.Text = "30"
            TextBox298.Text = "30"
            TextBox293.Text = "30"
            TextBox318.Text = "30"

            '==============================================================================================
            TextBox1.Text = "30"
            ' From TextBox1 to TextBox317, every box in this block is set to "30". No box here has
            ' a different value.
            TextBox6.Text = "30"
            TextBox8.Text = "30"
            TextBox41.Text = "30"
            TextBox170.Text = "30"
            TextBox61.Text = "30"

            TextBox82.Text = "30"
            TextBox86.Text = "30"
            TextBox90.Text = "30"
            TextBox94.Text = "30"
            TextBox98.Text = "30"
            TextBox102.Text = "30"
            TextBox106.Text = "30"
            TextBox110.Text = "30"
            TextBox114.Text = "30"
            TextBox118.Text = "30"
            TextBox122.Text = "30"
            TextBox126.Text = "30"
            TextBox130.Text = "30"
            TextBox134.Text = "30"
            TextBox138.Text = "30"
            TextBox142.Text = "30"
            TextBox99.Text = "30"
            TextBox146.Text = "30"
            TextBox150.Text = "30"
            TextBox154.Text = "30"
            TextBox158.Text = "30"
            TextBox162.Text = "30"
            TextBox97.Text = "30"
            TextBox117.Text = "30"
            TextBox137.Text = "30"
            TextBox131.Text = "30"
            TextBox176.Text = "30"
            TextBox192.Text = "30"
            TextBox194.Text = "30"
            TextBox196.Text = "30"
            TextBox198.Text = "30"
            TextBox200.Text = "30"
            TextBox202.Text = "30"
            TextBox204.Text = "30"
            TextBox206.Text = "30"
            TextBox307.Text = "30"
            TextBox210.Text = "30"

            TextBox212.Text = "30"
            TextBox217.Text = "30"
            TextBox216.Text = "30"
            TextBox218.Text = "30"
            TextBox316.Text = "30"
            TextBox324.Text = "30"
            TextBox226.Text = "30"
            TextBox230.Text = "30"
            TextBox234.Text = "30"
            TextBox238.Text = "30"
            TextBox242.Text = "30"
            TextBox258.Text = "30"
            TextBox254.Text = "30"
            TextBox250.Text = "30"
            TextBox246.Text = "30"
            TextBox278.Text = "30"
            TextBox274.Text = "30"
            TextBox270.Text = "30"
            TextBox266.Text = "30"
            TextBox262.Text = "30"
            TextBox282.Text = "30"
            TextBox287.Text = "30"
            TextBox291.Text = "30"
            TextBox302.Text = "30"
            TextBox297.Text = "30"
            TextBox292.Text = "30"
            TextBox312.Text = "30"
            TextBox317.Text = "30"

            ' Every field's font name goes back to Arial. The name is stored as label text.
            Label3.Text = "Arial"
            Label52.Text = "Arial"
            Label54.Text = "Arial"
            Label56.Text = "Arial"
            Label108.Text = "Arial"

            Label58.Text = "Arial"
            Label60.Text = "Arial"
            Label62.Text = "Arial"
            Label64.Text = "Arial"
            Label66.Text = "Arial"
            Label68.Text = "Arial"
            Label70.Text = "Arial"
            Label72.Text = "Arial"
            Label74.Text = "Arial"
            Label76.Text = "Arial"
            Label78.Text = "Arial"
            Label80.Text = "Arial"
            Label82.Text = "Arial"
            Label84.Text = "Arial"
            Label86.Text = "Arial"
            Label88.Text = "Arial"
            Label90.Text = "Arial"
            Label111.Text = "Arial"
            Label92.Text = "Arial"
            Label94.Text = "Arial"
            Label96.Text = "Arial"
            Label98.Text = "Arial"
            Label100.Text = "Arial"
            Label102.Text = "Arial"
            Label104.Text = "Arial"
            Label106.Text = "Arial"
            Label115.Text = "Arial"
            Label117.Text = "Arial"
            Label125.Text = "Arial"
            Label127.Text = "Arial"
            Label129.Text = "Arial"
            Label131.Text = "Arial"
            Label133.Text = "Arial"
            Label135.Text = "Arial"
            ' Label125 was already set to Arial a few lines above. Assigning it again gives the
            ' same result.
            Label125.Text = "Arial"
            Label137.Text = "Arial"
            Label141.Text = "Arial"
            Label211.Text = "Arial"
            Label143.Text = "Arial"
            Label146.Text = "Arial"
            Label149.Text = "Arial"
            Label150.Text = "Arial"
            Label152.Text = "Arial"
            Label170.Text = "Arial"
            Label172.Text = "Arial"
            Label174.Text = "Arial"
            Label176.Text = "Arial"
            Label178.Text = "Arial"
            Label186.Text = "Arial"
            Label184.Text = "Arial"
            Label182.Text = "Arial"
            Label180.Text = "Arial"
            Label197.Text = "Arial"
            Label195.Text = "Arial"
            Label193.Text = "Arial"
            Label191.Text = "Arial"
            Label189.Text = "Arial"
            Label199.Text = "Arial"
            Label200.Text = "Arial"
            Label202.Text = "Arial"
            Label209.Text = "Arial"
            Label207.Text = "Arial"
            Label205.Text = "Arial"
            Label212.Text = "Arial"
            Label215.Text = "Arial"
            Label219.Text = "Arial"

            ' Every field's font size goes back to 12, also stored as label text.
            Label2.Text = "12"
            ' Each size is written as the text "12", in the same way as the font names above. No
            ' numeric font size is set in this method.
            Label51.Text = "12"
            Label53.Text = "12"
            Label55.Text = "12"
            Label107.Text = "12"
            Label57.Text = "12"
            Label59.Text = "12"
            Label61.Text = "12"
            Label63.Text = "12"
            Label65.Text = "12"
            Label67.Text = "12"
            Label69.Text = "12"
            Label71.Text = "12"
            Label73.Text = "12"
            Label75.Text = "12"
            Label77.Text = "12"
            Label79.Text = "12"
            Label81.Text = "12"
            Label83.Text = "12"
            Label85.Text = "12"
            Label87.Text = "12"
            Label89.Text = "12"
            Label110.Text = "12"
            Label91.Text = "12"
            Label93.Text = "12"
            Label95.Text = "12"
            Label97.Text = "12"
            Label99.Text = "12"
            Label101.Text = "12"
            Label103.Text = "12"
            Label105.Text = "12"
            Label116.Text = "12"
            Label114.Text = "12"
            Label124.Text = "12"
            Label126.Text = "12"
            Label128.Text = "12"
            Label130.Text = "12"
            Label132.Text = "12"
            Label134.Text = "12"
            Label136.Text = "12"
            Label140.Text = "12"
            Label210.Text = "12"
            Label142.Text = "12"
            Label145.Text = "12"
            Label148.Text = "12"
            Label109.Text = "12"
            Label151.Text = "12"
            Label169.Text = "12"
            Label171.Text = "12"
            Label173.Text = "12"
            Label175.Text = "12"
            Label177.Text = "12"
            Label185.Text = "12"
            Label183.Text = "12"
            Label181.Text = "12"
            Label179.Text = "12"
            Label196.Text = "12"
            Label194.Text = "12"
            Label192.Text = "12"
            Label190.Text = "12"
            Label188.Text = "12"
            Label198.Text = "12"
            Label201.Text = "12"
            Label203.Text = "12"
            Label208.Text = "12"
            Label206.Text = "12"
            Label204.Text = "12"
            Label213.Text = "12"
            ' Label204 and Label213 were given "12" on the two lines above. These two lines repeat
            ' them with the same value.
            Label204.Text = "12"
            Label213.Text = "12"
            Label216.Text = "12"

            ' Label220 closes the size list and also gets "12".
            Label220.Text = "12"

            '____________________________________________اشارة روز بوك______________________________-
            cli609 = 0
            ' In this section each flag is set to 0 and its button made transparent, so none of
            ' these buttons shows as chosen. The flag and the colour change together so that the
            ' stored state and the visible state agree.
            Button609.BackColor = Color.Transparent

            ' Within each pair, the flag and the colour are separate assignments. Their order
            ' inside the pair does not change the outcome.
            cli610 = 0
            Button610.BackColor = Color.Transparent

            cli611 = 0
            Button611.BackColor = Color.Transparent

            '==============================================
            cli623 = 0
            ' The groups here mostly run in threes with descending numbers, such as 105, 104, 103.
            ' Every flag in the section ends at 0, whatever order the lines are in.
            Button623.BackColor = Color.Transparent

            cli624 = 0
            Button624.BackColor = Color.Transparent

            cli625 = 0
            Button625.BackColor = Color.Transparent

            cli105 = 0
            Button105.BackColor = Color.Transparent

            cli104 = 0
            Button104.BackColor = Color.Transparent

            cli103 = 0
            Button103.BackColor = Color.Transparent

            cli112 = 0
            Button112.BackColor = Color.Transparent

            cli111 = 0
            Button111.BackColor = Color.Transparent

            cli110 = 0
            Button110.BackColor = Color.Transparent

            cli119 = 0
            Button119.BackColor = Color.Transparent

            cli118 = 0
            Button118.BackColor = Color.Transparent

            cli117 = 0
            Button117.BackColor = Color.Transparent

            cli126 = 0
            Button126.BackColor = Color.Transparent

            cli125 = 0
            Button125.BackColor = Color.Transparent

            cli124 = 0
            Button124.BackColor = Color.Transparent


            ' The numbers do not rise steadily through this list. For example, 308 to 306 sit
            ' between 124 and 133, so find a button by its name when changing its line.
            cli308 = 0
            Button308.BackColor = Color.Transparent

            cli307 = 0
            Button307.BackColor = Color.Transparent

            cli306 = 0
            Button306.BackColor = Color.Transparent

            cli133 = 0
            Button133.BackColor = Color.Transparent

            cli132 = 0
            Button132.BackColor = Color.Transparent

            cli131 = 0
            Button131.BackColor = Color.Transparent

            cli140 = 0
            Button140.BackColor = Color.Transparent

            cli139 = 0
            Button139.BackColor = Color.Transparent

            cli138 = 0
            Button138.BackColor = Color.Transparent

            cli147 = 0
            Button147.BackColor = Color.Transparent

            cli146 = 0
            Button146.BackColor = Color.Transparent

            cli145 = 0
            Button145.BackColor = Color.Transparent

            cli154 = 0
            Button154.BackColor = Color.Transparent

            cli153 = 0
            Button153.BackColor = Color.Transparent

            cli152 = 0
            Button152.BackColor = Color.Transparent

            cli161 = 0
            Button161.BackColor = Color.Transparent

            cli160 = 0
            Button160.BackColor = Color.Transparent

            cli159 = 0
            Button159.BackColor = Color.Transparent

            cli168 = 0
            Button168.BackColor = Color.Transparent

            cli167 = 0
            Button167.BackColor = Color.Transparent

            cli166 = 0
            Button166.BackColor = Color.Transparent

            cli175 = 0
            Button175.BackColor = Color.Transparent

            cli174 = 0
            Button174.BackColor = Color.Transparent

            cli173 = 0
            Button173.BackColor = Color.Transparent

            cli182 = 0
            Button182.BackColor = Color.Transparent

            cli181 = 0
            Button181.BackColor = Color.Transparent

            cli180 = 0
            Button180.BackColor = Color.Transparent

            cli189 = 0
            Button189.BackColor = Color.Transparent

            cli188 = 0
            Button188.BackColor = Color.Transparent

            cli187 = 0
            Button187.BackColor = Color.Transparent

            cli196 = 0
            Button196.BackColor = Color.Transparent

            cli195 = 0
            Button195.BackColor = Color.Transparent

            cli194 = 0
            Button194.BackColor = Color.Transparent

            cli203 = 0
            Button203.BackColor = Color.Transparent

            cli202 = 0
            Button202.BackColor = Color.Transparent

            cli201 = 0
            Button201.BackColor = Color.Transparent

            cli210 = 0
            Button210.BackColor = Color.Transparent

            cli209 = 0
            Button209.BackColor = Color.Transparent

            cli208 = 0
            Button208.BackColor = Color.Transparent


            cli217 = 0
            Button217.BackColor = Color.Transparent

            cli216 = 0
            Button216.BackColor = Color.Transparent

            cli215 = 0
            Button215.BackColor = Color.Transparent

            cli224 = 0
            Button224.BackColor = Color.Transparent

            cli223 = 0
            Button223.BackColor = Color.Transparent

            cli222 = 0
            Button222.BackColor = Color.Transparent

            cli231 = 0
            Button231.BackColor = Color.Transparent

            cli230 = 0
            Button230.BackColor = Color.Transparent

            cli229 = 0
            Button229.BackColor = Color.Transparent

            cli238 = 0
            Button238.BackColor = Color.Transparent

            cli237 = 0
            Button237.BackColor = Color.Transparent

            cli236 = 0
            Button236.BackColor = Color.Transparent

            cli245 = 0
            Button245.BackColor = Color.Transparent

            cli244 = 0
            Button244.BackColor = Color.Transparent

            cli243 = 0
            Button243.BackColor = Color.Transparent

            ' The group from 315 down to 313 is placed among the 240s and 250s. Its flags get 0
            ' like all the others.
            cli315 = 0
            Button315.BackColor = Color.Transparent

            cli314 = 0
            Button314.BackColor = Color.Transparent

            cli313 = 0
            Button313.BackColor = Color.Transparent

            cli252 = 0
            Button252.BackColor = Color.Transparent

            cli251 = 0
            Button251.BackColor = Color.Transparent

            cli250 = 0
            Button250.BackColor = Color.Transparent

            cli259 = 0
            Button259.BackColor = Color.Transparent

            cli258 = 0
            Button258.BackColor = Color.Transparent

            cli257 = 0
            Button257.BackColor = Color.Transparent

            cli266 = 0
            Button266.BackColor = Color.Transparent

            cli265 = 0
            Button265.BackColor = Color.Transparent

            cli264 = 0
            Button264.BackColor = Color.Transparent

            cli273 = 0
            Button273.BackColor = Color.Transparent

            cli272 = 0
            Button272.BackColor = Color.Transparent

            cli271 = 0
            Button271.BackColor = Color.Transparent

            cli280 = 0
            Button280.BackColor = Color.Transparent

            cli279 = 0
            Button279.BackColor = Color.Transparent

            cli278 = 0
            Button278.BackColor = Color.Transparent


            cli287 = 0
            Button287.BackColor = Color.Transparent

            cli286 = 0
            Button286.BackColor = Color.Transparent

            cli285 = 0
            Button285.BackColor = Color.Transparent

            cli294 = 0
            Button294.BackColor = Color.Transparent

            cli293 = 0
            Button293.BackColor = Color.Transparent

            cli292 = 0
            Button292.BackColor = Color.Transparent


            cli301 = 0
            Button301.BackColor = Color.Transparent

            cli300 = 0
            Button300.BackColor = Color.Transparent

            cli299 = 0
            Button299.BackColor = Color.Transparent

            ' The group from 336 down to 334 comes before 329 to 327 here, which is the reverse of
            ' their numeric order.
            cli336 = 0
            Button336.BackColor = Color.Transparent

            cli335 = 0
            Button335.BackColor = Color.Transparent

            cli334 = 0
            Button334.BackColor = Color.Transparent

            cli329 = 0
            Button329.BackColor = Color.Transparent

            cli328 = 0
            Button328.BackColor = Color.Transparent

            cli327 = 0
            Button327.BackColor = Color.Transparent


            cli364 = 0
            Button364.BackColor = Color.Transparent

            cli363 = 0
            Button363.BackColor = Color.Transparent

            cli362 = 0
            Button362.BackColor = Color.Transparent

            cli371 = 0
            Button371.BackColor = Color.Transparent

            cli370 = 0
            Button370.BackColor = Color.Transparent

            cli369 = 0
            Button369.BackColor = Color.Transparent

            cli378 = 0
            Button378.BackColor = Color.Transparent

            cli377 = 0
            Button377.BackColor = Color.Transparent

            cli376 = 0
            Button376.BackColor = Color.Transparent

            cli385 = 0
            Button385.BackColor = Color.Transparent

            cli384 = 0
            Button384.BackColor = Color.Transparent

            cli383 = 0
            Button383.BackColor = Color.Transparent

            ' These three flags and buttons were already reset just above. Running the lines again
            ' leaves the same result.
            cli385 = 0
            Button385.BackColor = Color.Transparent

            cli384 = 0
            Button384.BackColor = Color.Transparent

            cli383 = 0
            Button383.BackColor = Color.Transparent


            cli392 = 0
            Button392.BackColor = Color.Transparent

            cli391 = 0
            Button391.BackColor = Color.Transparent

            cli390 = 0
            Button390.BackColor = Color.Transparent

            cli399 = 0
            Button399.BackColor = Color.Transparent

            cli398 = 0
            Button398.BackColor = Color.Transparent

            cli397 = 0
            Button397.BackColor = Color.Transparent


            cli406 = 0
            Button406.BackColor = Color.Transparent

            cli405 = 0
            Button405.BackColor = Color.Transparent

            cli404 = 0
            Button404.BackColor = Color.Transparent

            cli414 = 0
            Button414.BackColor = Color.Transparent

            cli413 = 0
            Button413.BackColor = Color.Transparent

            cli412 = 0
            Button412.BackColor = Color.Transparent

            ' The group from 593 down to 591 is reset between 412 and 421, not with the other 500s
            ' and 600s.
            cli593 = 0
            Button593.BackColor = Color.Transparent

            cli592 = 0
            Button592.BackColor = Color.Transparent

            cli591 = 0
            Button591.BackColor = Color.Transparent


            cli421 = 0
            Button421.BackColor = Color.Transparent

            cli420 = 0
            Button420.BackColor = Color.Transparent

            cli419 = 0
            Button419.BackColor = Color.Transparent

            cli428 = 0
            Button428.BackColor = Color.Transparent

            cli427 = 0
            Button427.BackColor = Color.Transparent

            cli426 = 0
            Button426.BackColor = Color.Transparent

            cli435 = 0
            Button435.BackColor = Color.Transparent

            cli434 = 0
            Button434.BackColor = Color.Transparent

            cli433 = 0
            Button433.BackColor = Color.Transparent

            cli442 = 0
            Button442.BackColor = Color.Transparent

            cli441 = 0
            Button441.BackColor = Color.Transparent

            cli440 = 0
            Button440.BackColor = Color.Transparent

            cli449 = 0
            Button449.BackColor = Color.Transparent

            cli448 = 0
            Button448.BackColor = Color.Transparent

            cli447 = 0
            Button447.BackColor = Color.Transparent

            cli453 = 0
            Button453.BackColor = Color.Transparent

            cli452 = 0
            Button452.BackColor = Color.Transparent

            cli451 = 0
            Button451.BackColor = Color.Transparent

            cli460 = 0
            Button460.BackColor = Color.Transparent

            cli459 = 0
            Button459.BackColor = Color.Transparent

            cli458 = 0
            Button458.BackColor = Color.Transparent

            cli467 = 0
            Button467.BackColor = Color.Transparent

            cli466 = 0
            Button466.BackColor = Color.Transparent

            cli465 = 0
            Button465.BackColor = Color.Transparent

            cli474 = 0
            Button474.BackColor = Color.Transparent

            cli473 = 0
            Button473.BackColor = Color.Transparent

            cli472 = 0
            Button472.BackColor = Color.Transparent

            cli481 = 0
            Button481.BackColor = Color.Transparent

            cli480 = 0
            Button480.BackColor = Color.Transparent

            cli479 = 0
            Button479.BackColor = Color.Transparent

            ' From 509, these groups step down by seven: 509, 502, 495 and 488. The 540s run the
            ' same way, from 544 down to 516.
            cli509 = 0
            Button509.BackColor = Color.Transparent

            cli508 = 0
            Button508.BackColor = Color.Transparent

            cli507 = 0
            Button507.BackColor = Color.Transparent

            cli502 = 0
            Button502.BackColor = Color.Transparent

            cli501 = 0
            Button501.BackColor = Color.Transparent

            cli500 = 0
            Button500.BackColor = Color.Transparent

            cli495 = 0
            Button495.BackColor = Color.Transparent

            cli494 = 0
            Button494.BackColor = Color.Transparent

            cli493 = 0
            Button493.BackColor = Color.Transparent

            cli488 = 0
            Button488.BackColor = Color.Transparent

            cli487 = 0
            Button487.BackColor = Color.Transparent

            cli486 = 0
            Button486.BackColor = Color.Transparent

            cli544 = 0
            Button544.BackColor = Color.Transparent

            cli543 = 0
            Button543.BackColor = Color.Transparent

            cli542 = 0
            Button542.BackColor = Color.Transparent

            cli537 = 0
            Button537.BackColor = Color.Transparent

            cli536 = 0
            Button536.BackColor = Color.Transparent

            cli535 = 0
            Button535.BackColor = Color.Transparent

            cli530 = 0
            Button530.BackColor = Color.Transparent

            cli529 = 0
            Button529.BackColor = Color.Transparent

            cli528 = 0
            Button528.BackColor = Color.Transparent

            cli523 = 0
            Button523.BackColor = Color.Transparent

            cli522 = 0
            Button522.BackColor = Color.Transparent

            cli521 = 0
            Button521.BackColor = Color.Transparent

            cli516 = 0
            Button516.BackColor = Color.Transparent

            cli515 = 0
            Button515.BackColor = Color.Transparent

            cli514 = 0
            Button514.BackColor = Color.Transparent

            cli551 = 0
            Button551.BackColor = Color.Transparent

            cli550 = 0
            Button550.BackColor = Color.Transparent

            cli549 = 0
            Button549.BackColor = Color.Transparent


            ' In this group the numbers rise, 560 to 562, unlike the descending groups before it.
            cli560 = 0
            Button560.BackColor = Color.Transparent

            cli561 = 0
            Button561.BackColor = Color.Transparent

            cli562 = 0
            Button562.BackColor = Color.Transparent

            '===================================================================

            cli567 = 0
            ' The group from 567 to 569 also rises. The groups after it return to descending
            ' order.
            Button567.BackColor = Color.Transparent

            cli568 = 0
            Button568.BackColor = Color.Transparent

            cli569 = 0
            Button569.BackColor = Color.Transparent

            ' These three groups cover 589 to 587, 585 to 583 and 581 to 579. Buttons 586 and 582
            ' are not reset in this list.
            cli589 = 0
            Button589.BackColor = Color.Transparent

            cli588 = 0
            Button588.BackColor = Color.Transparent

            cli587 = 0
            Button587.BackColor = Color.Transparent

            cli585 = 0
            Button585.BackColor = Color.Transparent

            cli584 = 0
            Button584.BackColor = Color.Transparent

            cli583 = 0
            Button583.BackColor = Color.Transparent

            cli581 = 0
            Button581.BackColor = Color.Transparent

            cli580 = 0
            Button580.BackColor = Color.Transparent

            cli579 = 0
            ' This group ends with Button579, whose flag and colour are reset together like the
            ' others.
            Button579.BackColor = Color.Transparent

            ' The group from 602 to 604 closes the section that sets flags to 0. The next section
            ' starts with 102.
            cli602 = 0
            Button602.BackColor = Color.Transparent

            cli603 = 0
            Button603.BackColor = Color.Transparent

            cli604 = 0
            Button604.BackColor = Color.Transparent


            '____________________________________________اشارة روز بوك______________________________-
            '_________________________________________________________________________________________________________________________

            'colorat تعارالوظائف الزرارً بالالوان _________________________________________________________________________

            cli102 = 1
            ' From here on the buttons come in groups of three. In each group the flag of one
            ' button is set to 1 and that button turns Gold, while the other two turn transparent.
            ' For example, Button102 is the default choice, and Button101 and Button2 appear
            ' unselected. Only the chosen button's flag is assigned in this section.
            Button102.BackColor = Color.Gold

            ' None of the flags set to 1 in this section appears in the earlier section that sets
            ' flags to 0. Running the two sections in the other order would leave every flag with
            ' the same final value.
            Button101.BackColor = Color.Transparent

            Button2.BackColor = Color.Transparent

            ' After each group of three, exactly one button of that group shows Gold. Only its
            ' flag is touched here.
            cli109 = 1
            Button109.BackColor = Color.Gold

            Button108.BackColor = Color.Transparent

            Button107.BackColor = Color.Transparent


            cli116 = 1
            Button116.BackColor = Color.Gold

            Button115.BackColor = Color.Transparent

            Button114.BackColor = Color.Transparent

            cli123 = 1
            Button123.BackColor = Color.Gold

            Button122.BackColor = Color.Transparent

            Button121.BackColor = Color.Transparent


            ' The group led by 305 is placed between the 120s and the 130s. It follows the same
            ' rule of one Gold and two transparent.
            cli305 = 1
            Button305.BackColor = Color.Gold

            Button304.BackColor = Color.Transparent

            Button303.BackColor = Color.Transparent


            ' Button130 becomes the default of its group, and 129 and 128 are cleared.
            cli130 = 1
            Button130.BackColor = Color.Gold

            Button129.BackColor = Color.Transparent

            Button128.BackColor = Color.Transparent

            '===========================================3=============================

            cli137 = 1
            Button137.BackColor = Color.Gold

            Button136.BackColor = Color.Transparent

            Button135.BackColor = Color.Transparent


            cli144 = 1
            Button144.BackColor = Color.Gold

            Button143.BackColor = Color.Transparent

            Button142.BackColor = Color.Transparent

            '===========================4 ===============================
            cli151 = 1
            Button151.BackColor = Color.Gold

            Button150.BackColor = Color.Transparent

            Button149.BackColor = Color.Transparent


            cli158 = 1
            Button158.BackColor = Color.Gold

            Button157.BackColor = Color.Transparent

            Button156.BackColor = Color.Transparent

            '==============================5 ===========================

            cli165 = 1
            Button165.BackColor = Color.Gold

            Button164.BackColor = Color.Transparent

            Button163.BackColor = Color.Transparent


            cli172 = 1
            Button172.BackColor = Color.Gold

            Button171.BackColor = Color.Transparent

            Button170.BackColor = Color.Transparent

            '=============================6========================

            cli179 = 1
            Button179.BackColor = Color.Gold

            Button178.BackColor = Color.Transparent

            Button177.BackColor = Color.Transparent


            cli186 = 1
            Button186.BackColor = Color.Gold

            Button185.BackColor = Color.Transparent

            Button184.BackColor = Color.Transparent

            '===========================7==========================
            cli193 = 1
            Button193.BackColor = Color.Gold

            Button192.BackColor = Color.Transparent

            Button191.BackColor = Color.Transparent

            cli200 = 1
            Button200.BackColor = Color.Gold

            Button199.BackColor = Color.Transparent

            Button198.BackColor = Color.Transparent


            '=============================8 ===================================

            cli207 = 1
            Button207.BackColor = Color.Gold

            Button206.BackColor = Color.Transparent

            Button205.BackColor = Color.Transparent

            cli214 = 1
            Button214.BackColor = Color.Gold

            Button213.BackColor = Color.Transparent

            Button212.BackColor = Color.Transparent

            '=============================9 ===================================

            cli221 = 1
            Button221.BackColor = Color.Gold

            Button220.BackColor = Color.Transparent

            Button219.BackColor = Color.Transparent

            cli228 = 1
            Button228.BackColor = Color.Gold

            Button227.BackColor = Color.Transparent

            Button226.BackColor = Color.Transparent

            '=========================10=======================================

            cli235 = 1
            Button235.BackColor = Color.Gold

            Button234.BackColor = Color.Transparent

            Button233.BackColor = Color.Transparent

            cli242 = 1
            Button242.BackColor = Color.Gold

            Button241.BackColor = Color.Transparent

            Button240.BackColor = Color.Transparent

            '========================11=============================

            cli312 = 1
            Button312.BackColor = Color.Gold

            Button311.BackColor = Color.Transparent

            Button310.BackColor = Color.Transparent


            cli249 = 1
            Button249.BackColor = Color.Gold

            Button248.BackColor = Color.Transparent

            Button247.BackColor = Color.Transparent

            '=================================12====================
            cli256 = 1
            Button256.BackColor = Color.Gold

            Button255.BackColor = Color.Transparent

            Button254.BackColor = Color.Transparent

            cli263 = 1
            Button263.BackColor = Color.Gold

            Button262.BackColor = Color.Transparent

            Button261.BackColor = Color.Transparent

            '=========================13=====================================
            cli270 = 1
            Button270.BackColor = Color.Gold

            Button269.BackColor = Color.Transparent

            Button268.BackColor = Color.Transparent


            cli277 = 1
            Button277.BackColor = Color.Gold

            Button276.BackColor = Color.Transparent

            Button275.BackColor = Color.Transparent

            ' =============================14===========================
            cli284 = 1
            Button284.BackColor = Color.Gold

            Button283.BackColor = Color.Transparent

            Button282.BackColor = Color.Transparent


            cli291 = 1
            Button291.BackColor = Color.Gold

            Button290.BackColor = Color.Transparent

            Button289.BackColor = Color.Transparent

            '===========================15=============================

            cli298 = 1
            Button298.BackColor = Color.Gold

            Button297.BackColor = Color.Transparent

            Button296.BackColor = Color.Transparent


            cli333 = 1
            Button333.BackColor = Color.Gold

            Button332.BackColor = Color.Transparent

            Button331.BackColor = Color.Transparent

            '=======================16============================

            cli326 = 1
            Button326.BackColor = Color.Gold

            Button325.BackColor = Color.Transparent

            Button324.BackColor = Color.Transparent


            cli361 = 1
            Button361.BackColor = Color.Gold

            Button360.BackColor = Color.Transparent

            Button359.BackColor = Color.Transparent

            '====================17==================================

            cli368 = 1
            Button368.BackColor = Color.Gold

            Button367.BackColor = Color.Transparent

            Button366.BackColor = Color.Transparent


            cli375 = 1
            Button375.BackColor = Color.Gold

            Button374.BackColor = Color.Transparent

            Button373.BackColor = Color.Transparent

            '================================18======================

            cli382 = 1
            Button382.BackColor = Color.Gold

            Button381.BackColor = Color.Transparent

            Button380.BackColor = Color.Transparent


            cli389 = 1
            Button389.BackColor = Color.Gold

            Button388.BackColor = Color.Transparent

            Button387.BackColor = Color.Transparent

            '=======================19=============================

            cli396 = 1
            Button396.BackColor = Color.Gold

            Button395.BackColor = Color.Transparent

            Button394.BackColor = Color.Transparent

            cli403 = 1
            Button403.BackColor = Color.Gold

            Button402.BackColor = Color.Transparent

            Button401.BackColor = Color.Transparent

            '======================20=============================

            cli411 = 1
            Button411.BackColor = Color.Gold

            Button410.BackColor = Color.Transparent

            Button409.BackColor = Color.Transparent

            ' cli596 is set to 1 here, before the middle-numbered pattern described below is
            ' applied to its buttons.
            cli596 = 1
            ' In this group the Gold default is the middle-numbered button, 596. The buttons on
            ' either side, 597 and 595, are cleared.
            Button596.BackColor = Color.Gold

            Button597.BackColor = Color.Transparent

            Button595.BackColor = Color.Transparent

            '============================21=================
            cli418 = 1
            Button418.BackColor = Color.Gold

            Button417.BackColor = Color.Transparent

            Button416.BackColor = Color.Transparent

            cli425 = 1
            Button425.BackColor = Color.Gold

            Button424.BackColor = Color.Transparent

            Button423.BackColor = Color.Transparent
            '=========================22=======================

            cli432 = 1
            Button432.BackColor = Color.Gold

            Button431.BackColor = Color.Transparent

            Button430.BackColor = Color.Transparent

            cli439 = 1
            Button439.BackColor = Color.Gold

            Button438.BackColor = Color.Transparent

            Button437.BackColor = Color.Transparent

            '========================23===========================

            cli446 = 1
            Button446.BackColor = Color.Gold

            Button445.BackColor = Color.Transparent

            Button444.BackColor = Color.Transparent

            cli456 = 1
            ' The default here is 456. The buttons on either side of it, 457 and 455, are cleared.
            Button456.BackColor = Color.Gold

            Button457.BackColor = Color.Transparent

            Button455.BackColor = Color.Transparent

            '=========================24=====================
            cli463 = 1
            ' From this group onward the cleared buttons are numbered above and below the Gold
            ' one, for example Gold 463 with 464 and 462 cleared. They are not the two numbers
            ' just below it.
            Button463.BackColor = Color.Gold

            Button464.BackColor = Color.Transparent

            Button462.BackColor = Color.Transparent

            ' 470 is Gold and the numbers on either side, 471 and 469, are cleared, matching the
            ' pattern described just above.
            cli470 = 1
            Button470.BackColor = Color.Gold

            Button471.BackColor = Color.Transparent

            Button469.BackColor = Color.Transparent

            '=========================25=====================
            cli477 = 1
            Button477.BackColor = Color.Gold

            Button478.BackColor = Color.Transparent

            Button476.BackColor = Color.Transparent

            cli484 = 1
            Button484.BackColor = Color.Gold

            Button485.BackColor = Color.Transparent

            Button483.BackColor = Color.Transparent
            '=================26==========================


            cli512 = 1
            Button512.BackColor = Color.Gold

            Button513.BackColor = Color.Transparent

            Button511.BackColor = Color.Transparent


            ' The groups from 512 down to 491 and from 547 down to 519 are listed in descending
            ' order, in steps of seven. Each group still uses one above and one below its Gold
            ' button.
            cli505 = 1
            Button505.BackColor = Color.Gold

            Button506.BackColor = Color.Transparent

            Button504.BackColor = Color.Transparent
            '================27========================
            cli498 = 1
            Button498.BackColor = Color.Gold

            Button499.BackColor = Color.Transparent

            Button497.BackColor = Color.Transparent


            cli491 = 1
            Button491.BackColor = Color.Gold

            Button492.BackColor = Color.Transparent

            Button490.BackColor = Color.Transparent

            '====================28==========================

            cli547 = 1
            Button547.BackColor = Color.Gold

            Button548.BackColor = Color.Transparent

            Button546.BackColor = Color.Transparent


            cli540 = 1
            Button540.BackColor = Color.Gold

            Button541.BackColor = Color.Transparent

            Button539.BackColor = Color.Transparent

            '================29========================
            cli533 = 1
            Button533.BackColor = Color.Gold

            Button534.BackColor = Color.Transparent

            Button532.BackColor = Color.Transparent


            cli526 = 1
            Button526.BackColor = Color.Gold

            Button527.BackColor = Color.Transparent

            Button525.BackColor = Color.Transparent

            '================30=========================
            cli519 = 1
            Button519.BackColor = Color.Gold

            Button520.BackColor = Color.Transparent

            Button518.BackColor = Color.Transparent


            cli554 = 1
            Button554.BackColor = Color.Gold

            Button555.BackColor = Color.Transparent

            Button553.BackColor = Color.Transparent

            '==========================31=========================

            cli556 = 1
            ' In these groups the Gold button is the lowest number and the two numbers above it
            ' are cleared, for example Gold 556 with 557 and 558 cleared.
            Button556.BackColor = Color.Gold

            Button557.BackColor = Color.Transparent

            Button558.BackColor = Color.Transparent

            ' Gold 563 with 564 and 565 cleared follows the same lowest-number pattern as 556.
            cli563 = 1
            Button563.BackColor = Color.Gold

            Button564.BackColor = Color.Transparent

            Button565.BackColor = Color.Transparent

            '===========================32=========================

            cli570 = 1
            ' Button570 is the default choice of this group and ends up Gold.
            Button570.BackColor = Color.Gold

            Button571.BackColor = Color.Transparent

            Button572.BackColor = Color.Transparent

            cli573 = 1
            Button573.BackColor = Color.Gold

            Button574.BackColor = Color.Transparent

            Button575.BackColor = Color.Transparent

            '==========================33============

            cli576 = 1
            Button576.BackColor = Color.Gold

            Button577.BackColor = Color.Transparent

            Button578.BackColor = Color.Transparent

            ' Gold 598 with 599 and 600 cleared uses the lowest-number pattern. This differs from
            ' the nearby 596, whose neighbours are 597 and 595.
            cli598 = 1
            Button598.BackColor = Color.Gold

            Button599.BackColor = Color.Transparent

            Button600.BackColor = Color.Transparent

            '===================34======================
            cli605 = 1
            Button605.BackColor = Color.Gold

            Button606.BackColor = Color.Transparent

            Button607.BackColor = Color.Transparent

            ' The group made of 619, 620 and 621 is the last one. No other line in this method
            ' assigns these three buttons.
            cli619 = 1
            Button619.BackColor = Color.Gold

            Button620.BackColor = Color.Transparent

            Button621.BackColor = Color.Transparent

            ' The tabs switch last, so the screen the user lands on already holds the defaults. If
            ' an earlier step throws, the tabs stay where they were.
            TabControl1.SelectedTab = TabItem3

            ' Visual Basic ignores case in names, so tabItem1 refers to a member declared with
            ' that name in any casing.
            TabControl2.SelectedTab = tabItem1



        Catch ex As Exception
            ' Any failure, such as a database error, a null value or an empty ComboBox6, ends up
            ' here. It is only reported, and nothing already reset is rolled back.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2680")
        End Try
    End Sub

End Class
