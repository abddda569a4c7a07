' Saves and reloads the invoice print layouts of the designer's second page, one drarador014 row
' per template, with taa02 fixed to the invoice text. saave1 takes the highest stored taa01, adds
' one and passes every control value in column order to insert_record800. updatee1 finds the row
' for a given number and passes the same list, with that row's serial, to update_record2. lode_t1
' reads a row back into the same controls and cli fields. Save lists and loader must keep one
' order. When CheckBox16 is ticked, update_record1 clears taa164 on another row: after the insert
' in saave1, before the update in updatee1.
Imports System.Data.SqlClient

Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ' Page 2 (invoice templates, taa02 = "فاتورة") of the layout designer, built like page 1's
    ' saave, updatee and lode_t (vouchers, "سند"). Columns follow the invoice print routines
    ' (Form103.31, Form263.31, Form167.21/23): taa06 to taa748 in blocks of a show flag, the
    ' text (title and notes only), width, height, y and x (table columns: width and x), font name,
    ' font size, bold, italic, underline and alignment; taa164 is the default-template flag,
    ' taa319 the lines per page, taa416 the printer, taa479 the paper size, taa721 the paper
    ' orientation and taa744 to taa748 the QR code. Unused columns are stored empty.

    ''' <summary>
    ''' Builds the next invoice template number, inserts the new template row, then, once it is
    ''' written, optionally resets the default flag of the previous template of this invoice type.
    ''' </summary>
    Public Sub saave1()
        ' Errors from the queries, the Val conversions or insert_record800 all land in the Catch
        ' below, which only shows a message. update_record1 catches its own errors and shows
        ' A1687. So a reset that fails after a successful insert leaves the new row and the
        ' earlier one both stored with taa164 = 1.
        Try
            ' serial becomes the new template's taa01. serial_wldia holds the serial column, not
            ' taa01, of the row whose default flag may be cleared. The two numbers come from
            ' different columns and must not be swapped.
            Dim serial, serial_wldia As Integer
            ' Stays False unless the group lookup below finds an earlier template, so
            ' update_record1 runs only when there is a row to reset.
            Dim reset_previous As Boolean = False
            ' Text form of serial; insert_record800 receives it as the taa01 value of the new row.
            Dim nnno As String
            ' Every query in this method filters taa02 on this constant, so numbering and default
            ' lookups count only rows stored with the invoice marker.
            Dim groupedby As String = "فاتورة"
            ' Sorting by taa01 puts the row with the largest number, as the database orders the
            ' column, at the end of the result. Only the constant marker is concatenated into the
            ' text.
            strSQL11 = "select * from drarador014 where " & "taa02= '" & groupedby & "' order by taa01 "
            ' The adapter opens and closes its own connection from CSUD inside Fill. strSQL11,
            ' data_adapter11, data_set11, kk11 and data_row11 are declared outside this method, so
            ' each call replaces whatever an earlier call left in them.
            data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
            data_set11 = New DataSet
            ' Tables(0) exists even when nothing matches, so an empty result gives Rows.Count = 0
            ' rather than an error.
            data_adapter11.Fill(data_set11)
            ' Index of the last row, or -1 when no invoice template has been stored yet.
            kk11 = data_set11.Tables(0).Rows.Count - 1
            ' Chooses between continuing the existing sequence and starting a new one at 1.
            If kk11 >= 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                ' Val reads the leading number of taa01 and gives 0 for empty or non-numeric text.
                ' The Double result is narrowed to Integer when it is assigned.
                serial = Val(data_row11.Item("taa01"))
                ' Next number. A last taa01 of 12 gives 13; a taa01 that Val reads as 0 gives 1,
                ' the same value as an empty table.
                serial = serial + 1
            Else
                ' With no invoice rows at all, numbering starts at 1.
                serial = 1
            End If
            ' Implicit Integer to String conversion: serial 13 becomes the text 13, which is then
            ' stored as taa01.
            nnno = serial
            ' CheckBox16 drives two things: the chh16 value written to taa164, and whether an
            ' earlier template's flag has to be cleared.
            If CheckBox16.Checked = True Then
                ' chh16 travels inside the argument list at the taa164 slot, between Label78 and
                ' Label77, so it has to be set before insert_record800 is called.
                chh16 = 1

                ' Limits the search to invoice rows that share this template's taa05 value, so
                ' clearing a default stays inside that ComboBox2 group. taa05 is bound as a
                ' parameter; the fixed marker is concatenated.
                strSQL13 = "select * from drarador014 where " & "taa05= @taa05 and taa02= '" & groupedby & "' order by taa01"
                data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
                ' AddWithValue takes its type from the String, so taa05 is compared as text,
                ' exactly as typed in ComboBox2.
                data_adapter13.SelectCommand.Parameters.AddWithValue("@taa05", ComboBox2.Text)
                data_set13 = New DataSet
                ' data_adapter13, data_set13, kk13 and data_row13 are outer fields that updatee1
                ' also fills, so their contents after a call belong to whichever method ran last.
                data_adapter13.Fill(data_set13)
                ' -1 when the group has no earlier template. reset_previous then stays False and
                ' no other row is touched.
                kk13 = data_set13.Tables(0).Rows.Count - 1
                If kk13 >= 0 Then
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    ' Takes the serial of the group's row with the highest taa01, whether or not
                    ' its taa164 is currently 1. update_record1 keys on serial, so the serial is
                    ' the column read here, not taa01.
                    serial_wldia = Val(data_row13.Item("serial"))
                    ' The reset is only recorded here. It runs after the insert, so a failed
                    ' insert leaves the earlier default as it was.
                    reset_previous = True
                End If
            Else
                ' An unticked box stores 0 in taa164 and skips the group lookup and the reset
                ' altogether.
                chh16 = 0
            End If

            ' Arguments run in column order from taa01: number, marker, ToolStripLabel4, trimmed
            ' ComboBox1 and ComboBox2, then one block per element in the order lode_t1 reads them
            ' back. A block gives the chh show flag, a trimmed text for blocks that have one, Val
            ' of the position boxes, two font Labels and four cli style values. The order follows
            ' columns, not control numbers: chh46 sits after chh20, chh50 before chh49, chh65
            ' before chh64. Any shift moves every later value into the wrong column.
            Dim inserted As Boolean = insert_record800("drarador014", nnno, "فاتورة", ToolStripLabel4.Text, ComboBox1.Text.Trim, ComboBox2.Text.Trim,
                chh17, TextBox3.Text.Trim, Val(TextBox4.Text.Trim), Val(TextBox5.Text.Trim), Val(TextBox2.Text.Trim), Val(TextBox1.Text.Trim), Label3.Text, Label2.Text, cli105, cli104, cli103, cli102,
                chh18, Val(TextBox11.Text.Trim), Val(TextBox21.Text.Trim), Val(TextBox7.Text.Trim), Val(TextBox6.Text.Trim), Label52.Text, Label51.Text, cli112, cli111, cli110, cli109,
                chh19, Val(TextBox31.Text.Trim), Val(TextBox36.Text.Trim), Val(TextBox26.Text.Trim), Val(TextBox8.Text.Trim), Label54.Text, Label53.Text, cli119, cli118, cli117, cli116,
                chh20, Val(TextBox51.Text.Trim), Val(TextBox56.Text.Trim), Val(TextBox46.Text.Trim), Val(TextBox41.Text.Trim), Label56.Text, Label55.Text, cli126, cli125, cli124, cli123,
                chh46, Val(TextBox172.Text.Trim), Val(TextBox173.Text.Trim), Val(TextBox171.Text.Trim), Val(TextBox170.Text.Trim), Label108.Text, Label107.Text, cli308, cli307, cli306, cli305,
                chh21, Val(TextBox80.Text.Trim), Val(TextBox81.Text.Trim), Val(TextBox79.Text.Trim), Val(TextBox61.Text.Trim), Label58.Text, Label57.Text, cli133, cli132, cli131, cli130,
                chh22, Val(TextBox84.Text.Trim), Val(TextBox85.Text.Trim), Val(TextBox83.Text.Trim), Val(TextBox82.Text.Trim), Label60.Text, Label59.Text, cli140, cli139, cli138, cli137,
                chh23, Val(TextBox88.Text.Trim), Val(TextBox89.Text.Trim), Val(TextBox87.Text.Trim), Val(TextBox86.Text.Trim), Label62.Text, Label61.Text, cli147, cli146, cli145, cli144,
                chh24, Val(TextBox92.Text.Trim), Val(TextBox93.Text.Trim), Val(TextBox91.Text.Trim), Val(TextBox90.Text.Trim), Label64.Text, Label63.Text, cli154, cli153, cli152, cli151,
                chh25, Val(TextBox96.Text.Trim), Val(TextBox94.Text.Trim), Label66.Text, Label65.Text, cli161, cli160, cli159, cli158,
                chh26, Val(TextBox100.Text.Trim), Val(TextBox98.Text.Trim), Label68.Text, Label67.Text, cli168, cli167, cli166, cli165,
                chh27, Val(TextBox104.Text.Trim), Val(TextBox102.Text.Trim), Label70.Text, Label69.Text, cli175, cli174, cli173, cli172,
                chh28, Val(TextBox108.Text.Trim), Val(TextBox106.Text.Trim), Label72.Text, Label71.Text, cli182, cli181, cli180, cli179,
                chh29, Val(TextBox112.Text.Trim), Val(TextBox110.Text.Trim), Label74.Text, Label73.Text, cli189, cli188, cli187, cli186,
                chh30, Val(TextBox116.Text.Trim), Val(TextBox114.Text.Trim), Label76.Text, Label75.Text, cli196, cli195, cli194, cli193,
                chh31, Val(TextBox120.Text.Trim), Val(TextBox118.Text.Trim), Label78.Text, chh16, Label77.Text, cli203, cli202, cli201, cli200,
                chh32, Val(TextBox124.Text.Trim), Val(TextBox122.Text.Trim), Label80.Text, Label79.Text, cli210, cli209, cli208, cli207,
                chh33, Val(TextBox128.Text.Trim), Val(TextBox126.Text.Trim), Label82.Text, Label81.Text, cli217, cli216, cli215, cli214,
                chh34, Val(TextBox132.Text.Trim), Val(TextBox130.Text.Trim), Label84.Text, Label83.Text, cli224, cli223, cli222, cli221,
                chh35, Val(TextBox136.Text.Trim), Val(TextBox134.Text.Trim), Label86.Text, Label85.Text, cli231, cli230, cli229, cli228,
                chh36, Val(TextBox140.Text.Trim), Val(TextBox141.Text.Trim), Val(TextBox139.Text.Trim), Val(TextBox138.Text.Trim), Label88.Text, Label87.Text, cli238, cli237, cli236, cli235,
                chh37, Val(TextBox144.Text.Trim), Val(TextBox145.Text.Trim), Val(TextBox143.Text.Trim), Val(TextBox142.Text.Trim), Label90.Text, Label89.Text, cli245, cli244, cli243, cli242,
                chh38, Val(TextBox148.Text.Trim), Val(TextBox149.Text.Trim), Val(TextBox147.Text.Trim), Val(TextBox146.Text.Trim), Label92.Text, Label91.Text, cli252, cli251, cli250, cli249,
                chh39, Val(TextBox152.Text.Trim), Val(TextBox153.Text.Trim), Val(TextBox151.Text.Trim), Val(TextBox150.Text.Trim), Label94.Text, Label93.Text, cli259, cli258, cli257, cli256,
                chh40, Val(TextBox156.Text.Trim), Val(TextBox157.Text.Trim), Val(TextBox155.Text.Trim), Val(TextBox154.Text.Trim), Label96.Text, Label95.Text, cli266, cli265, cli264, cli263,
                chh41, Val(TextBox160.Text.Trim), Val(TextBox161.Text.Trim), Val(TextBox159.Text.Trim), Val(TextBox158.Text.Trim), Label98.Text, Label97.Text, cli273, cli272, cli271, cli270,
                chh42, Val(TextBox164.Text.Trim), Val(TextBox165.Text.Trim), Val(TextBox163.Text.Trim), Val(TextBox162.Text.Trim), Label100.Text, Label99.Text, cli280, cli279, cli278, cli277,
                chh43, TextBox105.Text.Trim, Val(TextBox109.Text.Trim), Val(TextBox113.Text.Trim), Val(TextBox101.Text.Trim), Val(TextBox97.Text.Trim), Label102.Text, Label101.Text, cli287, cli286, cli285, cli284,
                chh44, TextBox125.Text.Trim, Val(TextBox129.Text.Trim), Val(TextBox133.Text.Trim), Val(TextBox121.Text.Trim), Val(TextBox117.Text.Trim), Label104.Text, Label103.Text, cli294, cli293, cli292, cli291,
                chh45, TextBox167.Text.Trim, Val(TextBox168.Text.Trim), Val(TextBox169.Text.Trim), Val(TextBox166.Text.Trim), Val(TextBox137.Text.Trim), Label106.Text, Label105.Text, cli301, cli300, cli299, cli298, Val(TextBox95.Text.Trim),
                chh47, Val(TextBox107.Text.Trim), Val(TextBox111.Text.Trim), Val(TextBox103.Text.Trim), Val(TextBox99.Text.Trim), Label111.Text, Label110.Text, cli315, cli314, cli313, cli312,
                chh50, Val(TextBox178.Text.Trim), Val(TextBox179.Text.Trim), Val(TextBox177.Text.Trim), Val(TextBox176.Text.Trim), Label117.Text, Label116.Text, cli336, cli335, cli334, cli333,
                chh49, Val(TextBox174.Text.Trim), Val(TextBox175.Text.Trim), Val(TextBox135.Text.Trim), Val(TextBox131.Text.Trim), Label115.Text, Label114.Text, cli329, cli328, cli327, cli326,
                chh54, Val(TextBox193.Text.Trim), Val(TextBox192.Text.Trim), Label125.Text, Label124.Text, cli364, cli363, cli362, cli361,
                chh55, Val(TextBox195.Text.Trim), Val(TextBox194.Text.Trim), Label127.Text, Label126.Text, cli371, cli370, cli369, cli368,
                chh56, Val(TextBox197.Text.Trim), Val(TextBox196.Text.Trim), Label129.Text, Label128.Text, cli378, cli377, cli376, cli375,
                chh57, Val(TextBox199.Text.Trim), Val(TextBox198.Text.Trim), Label131.Text, Label130.Text, cli385, cli384, cli383, cli382,
                chh58, Val(TextBox201.Text.Trim), Val(TextBox200.Text.Trim), Label133.Text, Label132.Text, cli392, cli391, cli390, cli389,
                chh59, Val(TextBox203.Text.Trim), Val(TextBox202.Text.Trim), Label135.Text, Label134.Text, cli399, cli398, cli397, cli396,
                chh60, Val(TextBox205.Text.Trim), Val(TextBox204.Text.Trim), Label137.Text, Label136.Text, cli406, cli405, cli404, cli403, Label138.Text,
                chh61, Val(TextBox208.Text.Trim), Val(TextBox209.Text.Trim), Val(TextBox207.Text.Trim), Val(TextBox206.Text.Trim), Label141.Text, Label140.Text, cli414, cli413, cli412, cli411,
                chh62, Val(TextBox211.Text.Trim), Val(TextBox210.Text.Trim), Label143.Text, Label142.Text, cli421, cli420, cli419, cli418,
                chh63, Val(TextBox214.Text.Trim), Val(TextBox215.Text.Trim), Val(TextBox213.Text.Trim), Val(TextBox212.Text.Trim), Label146.Text, Label145.Text, cli428, cli427, cli426, cli425,
                chh65, Val(TextBox223.Text.Trim), Val(TextBox224.Text.Trim), Val(TextBox221.Text.Trim), Val(TextBox216.Text.Trim), Label150.Text, Label109.Text, cli442, cli441, cli440, cli439,
                chh64, Val(TextBox219.Text.Trim), Val(TextBox217.Text.Trim), Label149.Text, Label148.Text, cli435, cli434, cli433, cli432,
                chh66, Val(TextBox222.Text.Trim), Val(TextBox225.Text.Trim), Val(TextBox220.Text.Trim), Val(TextBox218.Text.Trim), Label152.Text, Label151.Text, cli449, cli448, cli447, cli446, ComboBox5.Text.Trim,
                chh67, Val(TextBox228.Text.Trim), Val(TextBox229.Text.Trim), Val(TextBox227.Text.Trim), Val(TextBox226.Text.Trim), Label170.Text, Label169.Text, cli453, cli452, cli451, cli456,
                chh68, Val(TextBox232.Text.Trim), Val(TextBox233.Text.Trim), Val(TextBox231.Text.Trim), Val(TextBox230.Text.Trim), Label172.Text, Label171.Text, cli460, cli459, cli458, cli463,
                chh69, Val(TextBox236.Text.Trim), Val(TextBox237.Text.Trim), Val(TextBox235.Text.Trim), Val(TextBox234.Text.Trim), Label174.Text, Label173.Text, cli467, cli466, cli465, cli470,
                chh70, Val(TextBox240.Text.Trim), Val(TextBox241.Text.Trim), Val(TextBox239.Text.Trim), Val(TextBox238.Text.Trim), Label176.Text, Label175.Text, cli474, cli473, cli472, cli477,
                chh71, Val(TextBox244.Text.Trim), Val(TextBox245.Text.Trim), Val(TextBox243.Text.Trim), Val(TextBox242.Text.Trim), Label178.Text, Label177.Text, cli481, cli480, cli479, cli484,
                chh75, Val(TextBox260.Text.Trim), Val(TextBox261.Text.Trim), Val(TextBox259.Text.Trim), Val(TextBox258.Text.Trim), Label186.Text, Label185.Text, cli509, cli508, cli507, cli512,
                chh74, Val(TextBox256.Text.Trim), Val(TextBox257.Text.Trim), Val(TextBox255.Text.Trim), Val(TextBox254.Text.Trim), Label184.Text, Label183.Text, cli502, cli501, cli500, cli505,
                chh73, Val(TextBox252.Text.Trim), Val(TextBox253.Text.Trim), Val(TextBox251.Text.Trim), Val(TextBox250.Text.Trim), Label182.Text, Label181.Text, cli495, cli494, cli493, cli498,
                chh72, Val(TextBox248.Text.Trim), Val(TextBox249.Text.Trim), Val(TextBox247.Text.Trim), Val(TextBox246.Text.Trim), Label180.Text, Label179.Text, cli488, cli487, cli486, cli491,
                chh80, Val(TextBox280.Text.Trim), Val(TextBox281.Text.Trim), Val(TextBox279.Text.Trim), Val(TextBox278.Text.Trim), Label197.Text, Label196.Text, cli544, cli543, cli542, cli547,
                chh79, Val(TextBox276.Text.Trim), Val(TextBox277.Text.Trim), Val(TextBox275.Text.Trim), Val(TextBox274.Text.Trim), Label195.Text, Label194.Text, cli537, cli536, cli535, cli540,
                chh78, Val(TextBox272.Text.Trim), Val(TextBox273.Text.Trim), Val(TextBox271.Text.Trim), Val(TextBox270.Text.Trim), Label193.Text, Label192.Text, cli530, cli529, cli528, cli533,
                chh77, Val(TextBox268.Text.Trim), Val(TextBox269.Text.Trim), Val(TextBox267.Text.Trim), Val(TextBox266.Text.Trim), Label191.Text, Label190.Text, cli523, cli522, cli521, cli526,
                chh76, Val(TextBox264.Text.Trim), Val(TextBox265.Text.Trim), Val(TextBox263.Text.Trim), Val(TextBox262.Text.Trim), Label189.Text, Label188.Text, cli516, cli515, cli514, cli519,
                chh81, Val(TextBox284.Text.Trim), Val(TextBox285.Text.Trim), Val(TextBox283.Text.Trim), Val(TextBox282.Text.Trim), Label199.Text, Label198.Text, cli551, cli550, cli549, cli554,
                chh82, Val(TextBox286.Text.Trim), Val(TextBox287.Text.Trim), Label200.Text, Label201.Text, cli560, cli561, cli562, cli556,
                chh83, Val(TextBox289.Text.Trim), Val(TextBox288.Text.Trim), Val(TextBox290.Text.Trim), Val(TextBox291.Text.Trim), Label202.Text, Label203.Text, cli567, cli568, cli569, cli563,
                chh86, TextBox304.Text.Trim, Val(TextBox305.Text.Trim), Val(TextBox306.Text.Trim), Val(TextBox303.Text.Trim), Val(TextBox302.Text.Trim), Label209.Text, Label208.Text, cli589, cli588, cli587, cli570,
                chh85, TextBox299.Text.Trim, Val(TextBox300.Text.Trim), Val(TextBox301.Text.Trim), Val(TextBox298.Text.Trim), Val(TextBox297.Text.Trim), Label207.Text, Label206.Text, cli585, cli584, cli583, cli573,
                chh84, TextBox294.Text.Trim, Val(TextBox295.Text.Trim), Val(TextBox296.Text.Trim), Val(TextBox293.Text.Trim), Val(TextBox292.Text.Trim), Label205.Text, Label204.Text, cli581, cli580, cli579, cli576,
                chh87, Val(TextBox309.Text.Trim), Val(TextBox310.Text.Trim), Val(TextBox308.Text.Trim), Val(TextBox307.Text.Trim), Label211.Text, Label210.Text, cli593, cli592, cli591, cli596,
                chh88, Val(TextBox311.Text.Trim), Val(TextBox312.Text.Trim), Label212.Text, Label213.Text, cli602, cli603, cli604, cli598, ComboBox6.Text.Trim,
                chh89, Val(TextBox314.Text.Trim), Val(TextBox313.Text.Trim), Val(TextBox315.Text.Trim), Val(TextBox316.Text.Trim), Label215.Text, Label216.Text, cli609, cli610, cli611, cli605,
                chh91, Val(TextBox322.Text.Trim), Val(TextBox321.Text.Trim), Val(TextBox323.Text.Trim), Val(TextBox324.Text.Trim), Label219.Text, Label220.Text, cli623, cli624, cli625, cli619,
                chh90, Val(TextBox319.Text.Trim), Val(TextBox320.Text.Trim), Val(TextBox318.Text.Trim), Val(TextBox317.Text.Trim),
                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                "", "", "", "", "", "", "", "", "", "", "", "")

            ' AndAlso skips the reset when insert_record800 returns False. When both hold, the
            ' earlier row is cleared only after the new row, already carrying chh16 = 1 in taa164,
            ' has been written.
            If reset_previous AndAlso inserted Then
                ' serial_wldia goes to a String parameter, so the Integer is passed as text, for
                ' example 37 as 37; update_record1 then writes 0 into taa164 of the row whose
                ' serial matches.
                update_record1("drarador014", "0", serial_wldia)
            End If

        Catch ex As Exception
            ' An exception before insert_record800 means no row is written and no flag changes;
            ' the message box is the only result.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2693")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the invoice template numbered t1, shown on screen, over its stored row.
    ''' </summary>
    Public Sub updatee1(ByVal t1 As String)

        ' Unlike saave1, the flag reset here runs before the row is written and does not wait for
        ' update_record2 to succeed.
        Try
            ' Receives the serial column of the row whose taa164 gets cleared.
            Dim t1ffdoc As Integer
            ' Serial of the template being saved; update_record2 receives it ahead of the number
            ' and the marker.
            Dim t1ffserial As Integer
            ' The same taa02 marker used by saave1 and lode_t1. Both lookups in this method filter
            ' on it.
            Dim t1ff_comp As String = "فاتورة"
            Dim t1ff_val As String
            ' CInt converts t1 and assigning the result to a String normalises it: 007 becomes 7
            ' and 4.6 rounds to 5. Text that is not a number throws InvalidCastException, which
            ' the Catch reports as A2673.
            t1ff_val = CInt(t1)
            ' Both values are quoted into the SQL text. After the CInt step t1ff_val holds only an
            ' integer's digits and sign, and t1ff_comp is the constant.
            strSQL15 = "select * from drarador014 where taa02= '" & t1ff_comp & "' and taa01 = '" & t1ff_val & "'"
            data_adapter15 = New SqlDataAdapter(strSQL15, cSUD)
            data_set15 = New DataSet
            ' A fresh data_set15 each call; strSQL15 and data_adapter15 are outer fields replaced
            ' every time.
            data_adapter15.Fill(data_set15)
            ' -1 when no invoice template is stored under this number.
            kk15 = data_set15.Tables(0).Rows.Count - 1
            ' With no matching row the method ends without a message: nothing is written and no
            ' flag is changed.
            If kk15 >= 0 Then

                ' Same default box as in saave1; its state feeds the taa164 slot of the update
                ' list below.
                If CheckBox16.Checked = True Then
                    ' Set before update_record2 because chh16 is passed inside its argument list
                    ' at the taa164 position.
                    chh16 = 1
                    ' This lookup filters on taa02 only, with no taa05 condition. The row chosen
                    ' below is the invoice template with the highest taa01, whatever its taa05
                    ' group.
                    strSQL13 = "select * from drarador014 where taa02= '" & t1ff_comp & "' order by taa01"
                    data_adapter13 = New SqlDataAdapter(strSQL13, cSUD)
                    data_set13 = New DataSet
                    ' Reuses the data_adapter13 and data_set13 fields that saave1 also fills.
                    data_adapter13.Fill(data_set13)

                    ' Normally at least one row returns, since the template being updated matched
                    ' the same marker moments earlier.
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 >= 0 Then
                        ' Takes the last row by taa01. If the template being saved has the highest
                        ' number, this is that same row; update_record2 then writes chh16 = 1 back
                        ' into it, so the flag ends set.
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        ' Late-bound conversion of the serial column value to Integer.
                        t1ffdoc = data_row13("serial")
                        ' Writes 0 into taa164 at once, before update_record2 runs. If the update
                        ' later fails, the cleared flag stays cleared.
                        update_record1("drarador014", "0", t1ffdoc)

                    End If

                Else
                    ' An unticked box stores 0 in this template's taa164; no other row is touched.
                    chh16 = 0

                End If
                ' kk15 picks the last row returned. The query has no ORDER BY, so with duplicate
                ' numbers the server decides which row that is.
                data_row15 = data_set15.Tables(0).Rows(kk15)
                ' The serial column identifies the stored row for update_record2; the normalised
                ' number is passed separately as t1ff_val.
                t1ffserial = data_row15("serial")
                ' Same block order as the insert in saave1, after serial, number and marker.
                ' Single values sit where their columns fall: Val(TextBox95) for taa319 after the
                ' chh45 block, Label138 for taa416 after chh60, ComboBox5 for taa479 after chh66,
                ' ComboBox6 for taa721 after chh88. Number boxes go through Val, so 12.5 stays
                ' 12.5 and an empty or non-numeric box becomes 0. The trailing empty strings fill
                ' the unused columns; this list carries fewer of them than the insert list.
                update_record2("drarador014", t1ffserial, t1ff_val, t1ff_comp, ToolStripLabel4.Text, ComboBox1.Text.Trim, ComboBox2.Text.Trim,
                    chh17, TextBox3.Text.Trim, Val(TextBox4.Text.Trim), Val(TextBox5.Text.Trim), Val(TextBox2.Text.Trim), Val(TextBox1.Text.Trim), Label3.Text, Label2.Text, cli105, cli104, cli103, cli102,
                    chh18, Val(TextBox11.Text.Trim), Val(TextBox21.Text.Trim), Val(TextBox7.Text.Trim), Val(TextBox6.Text.Trim), Label52.Text, Label51.Text, cli112, cli111, cli110, cli109,
                    chh19, Val(TextBox31.Text.Trim), Val(TextBox36.Text.Trim), Val(TextBox26.Text.Trim), Val(TextBox8.Text.Trim), Label54.Text, Label53.Text, cli119, cli118, cli117, cli116,
                    chh20, Val(TextBox51.Text.Trim), Val(TextBox56.Text.Trim), Val(TextBox46.Text.Trim), Val(TextBox41.Text.Trim), Label56.Text, Label55.Text, cli126, cli125, cli124, cli123,
                    chh46, Val(TextBox172.Text.Trim), Val(TextBox173.Text.Trim), Val(TextBox171.Text.Trim), Val(TextBox170.Text.Trim), Label108.Text, Label107.Text, cli308, cli307, cli306, cli305,
                    chh21, Val(TextBox80.Text.Trim), Val(TextBox81.Text.Trim), Val(TextBox79.Text.Trim), Val(TextBox61.Text.Trim), Label58.Text, Label57.Text, cli133, cli132, cli131, cli130,
                    chh22, Val(TextBox84.Text.Trim), Val(TextBox85.Text.Trim), Val(TextBox83.Text.Trim), Val(TextBox82.Text.Trim), Label60.Text, Label59.Text, cli140, cli139, cli138, cli137,
                    chh23, Val(TextBox88.Text.Trim), Val(TextBox89.Text.Trim), Val(TextBox87.Text.Trim), Val(TextBox86.Text.Trim), Label62.Text, Label61.Text, cli147, cli146, cli145, cli144,
                    chh24, Val(TextBox92.Text.Trim), Val(TextBox93.Text.Trim), Val(TextBox91.Text.Trim), Val(TextBox90.Text.Trim), Label64.Text, Label63.Text, cli154, cli153, cli152, cli151,
                    chh25, Val(TextBox96.Text.Trim), Val(TextBox94.Text.Trim), Label66.Text, Label65.Text, cli161, cli160, cli159, cli158,
                    chh26, Val(TextBox100.Text.Trim), Val(TextBox98.Text.Trim), Label68.Text, Label67.Text, cli168, cli167, cli166, cli165,
                    chh27, Val(TextBox104.Text.Trim), Val(TextBox102.Text.Trim), Label70.Text, Label69.Text, cli175, cli174, cli173, cli172,
                    chh28, Val(TextBox108.Text.Trim), Val(TextBox106.Text.Trim), Label72.Text, Label71.Text, cli182, cli181, cli180, cli179,
                    chh29, Val(TextBox112.Text.Trim), Val(TextBox110.Text.Trim), Label74.Text, Label73.Text, cli189, cli188, cli187, cli186,
                    chh30, Val(TextBox116.Text.Trim), Val(TextBox114.Text.Trim), Label76.Text, Label75.Text, cli196, cli195, cli194, cli193,
                    chh31, Val(TextBox120.Text.Trim), Val(TextBox118.Text.Trim), Label78.Text, chh16, Label77.Text, cli203, cli202, cli201, cli200,
                    chh32, Val(TextBox124.Text.Trim), Val(TextBox122.Text.Trim), Label80.Text, Label79.Text, cli210, cli209, cli208, cli207,
                    chh33, Val(TextBox128.Text.Trim), Val(TextBox126.Text.Trim), Label82.Text, Label81.Text, cli217, cli216, cli215, cli214,
                    chh34, Val(TextBox132.Text.Trim), Val(TextBox130.Text.Trim), Label84.Text, Label83.Text, cli224, cli223, cli222, cli221,
                    chh35, Val(TextBox136.Text.Trim), Val(TextBox134.Text.Trim), Label86.Text, Label85.Text, cli231, cli230, cli229, cli228,
                    chh36, Val(TextBox140.Text.Trim), Val(TextBox141.Text.Trim), Val(TextBox139.Text.Trim), Val(TextBox138.Text.Trim), Label88.Text, Label87.Text, cli238, cli237, cli236, cli235,
                    chh37, Val(TextBox144.Text.Trim), Val(TextBox145.Text.Trim), Val(TextBox143.Text.Trim), Val(TextBox142.Text.Trim), Label90.Text, Label89.Text, cli245, cli244, cli243, cli242,
                    chh38, Val(TextBox148.Text.Trim), Val(TextBox149.Text.Trim), Val(TextBox147.Text.Trim), Val(TextBox146.Text.Trim), Label92.Text, Label91.Text, cli252, cli251, cli250, cli249,
                    chh39, Val(TextBox152.Text.Trim), Val(TextBox153.Text.Trim), Val(TextBox151.Text.Trim), Val(TextBox150.Text.Trim), Label94.Text, Label93.Text, cli259, cli258, cli257, cli256,
                    chh40, Val(TextBox156.Text.Trim), Val(TextBox157.Text.Trim), Val(TextBox155.Text.Trim), Val(TextBox154.Text.Trim), Label96.Text, Label95.Text, cli266, cli265, cli264, cli263,
                    chh41, Val(TextBox160.Text.Trim), Val(TextBox161.Text.Trim), Val(TextBox159.Text.Trim), Val(TextBox158.Text.Trim), Label98.Text, Label97.Text, cli273, cli272, cli271, cli270,
                    chh42, Val(TextBox164.Text.Trim), Val(TextBox165.Text.Trim), Val(TextBox163.Text.Trim), Val(TextBox162.Text.Trim), Label100.Text, Label99.Text, cli280, cli279, cli278, cli277,
                    chh43, TextBox105.Text.Trim, Val(TextBox109.Text.Trim), Val(TextBox113.Text.Trim), Val(TextBox101.Text.Trim), Val(TextBox97.Text.Trim), Label102.Text, Label101.Text, cli287, cli286, cli285, cli284,
                    chh44, TextBox125.Text.Trim, Val(TextBox129.Text.Trim), Val(TextBox133.Text.Trim), Val(TextBox121.Text.Trim), Val(TextBox117.Text.Trim), Label104.Text, Label103.Text, cli294, cli293, cli292, cli291,
                    chh45, TextBox167.Text.Trim, Val(TextBox168.Text.Trim), Val(TextBox169.Text.Trim), Val(TextBox166.Text.Trim), Val(TextBox137.Text.Trim), Label106.Text, Label105.Text, cli301, cli300, cli299, cli298, Val(TextBox95.Text.Trim),
                    chh47, Val(TextBox107.Text.Trim), Val(TextBox111.Text.Trim), Val(TextBox103.Text.Trim), Val(TextBox99.Text.Trim), Label111.Text, Label110.Text, cli315, cli314, cli313, cli312,
                    chh50, Val(TextBox178.Text.Trim), Val(TextBox179.Text.Trim), Val(TextBox177.Text.Trim), Val(TextBox176.Text.Trim), Label117.Text, Label116.Text, cli336, cli335, cli334, cli333,
                    chh49, Val(TextBox174.Text.Trim), Val(TextBox175.Text.Trim), Val(TextBox135.Text.Trim), Val(TextBox131.Text.Trim), Label115.Text, Label114.Text, cli329, cli328, cli327, cli326,
                    chh54, Val(TextBox193.Text.Trim), Val(TextBox192.Text.Trim), Label125.Text, Label124.Text, cli364, cli363, cli362, cli361,
                    chh55, Val(TextBox195.Text.Trim), Val(TextBox194.Text.Trim), Label127.Text, Label126.Text, cli371, cli370, cli369, cli368,
                    chh56, Val(TextBox197.Text.Trim), Val(TextBox196.Text.Trim), Label129.Text, Label128.Text, cli378, cli377, cli376, cli375,
                    chh57, Val(TextBox199.Text.Trim), Val(TextBox198.Text.Trim), Label131.Text, Label130.Text, cli385, cli384, cli383, cli382,
                    chh58, Val(TextBox201.Text.Trim), Val(TextBox200.Text.Trim), Label133.Text, Label132.Text, cli392, cli391, cli390, cli389,
                    chh59, Val(TextBox203.Text.Trim), Val(TextBox202.Text.Trim), Label135.Text, Label134.Text, cli399, cli398, cli397, cli396,
                    chh60, Val(TextBox205.Text.Trim), Val(TextBox204.Text.Trim), Label137.Text, Label136.Text, cli406, cli405, cli404, cli403, Label138.Text,
                    chh61, Val(TextBox208.Text.Trim), Val(TextBox209.Text.Trim), Val(TextBox207.Text.Trim), Val(TextBox206.Text.Trim), Label141.Text, Label140.Text, cli414, cli413, cli412, cli411,
                    chh62, Val(TextBox211.Text.Trim), Val(TextBox210.Text.Trim), Label143.Text, Label142.Text, cli421, cli420, cli419, cli418,
                    chh63, Val(TextBox214.Text.Trim), Val(TextBox215.Text.Trim), Val(TextBox213.Text.Trim), Val(TextBox212.Text.Trim), Label146.Text, Label145.Text, cli428, cli427, cli426, cli425,
                    chh65, Val(TextBox223.Text.Trim), Val(TextBox224.Text.Trim), Val(TextBox221.Text.Trim), Val(TextBox216.Text.Trim), Label150.Text, Label109.Text, cli442, cli441, cli440, cli439,
                    chh64, Val(TextBox219.Text.Trim), Val(TextBox217.Text.Trim), Label149.Text, Label148.Text, cli435, cli434, cli433, cli432,
                    chh66, Val(TextBox222.Text.Trim), Val(TextBox225.Text.Trim), Val(TextBox220.Text.Trim), Val(TextBox218.Text.Trim), Label152.Text, Label151.Text, cli449, cli448, cli447, cli446, ComboBox5.Text.Trim,
                    chh67, Val(TextBox228.Text.Trim), Val(TextBox229.Text.Trim), Val(TextBox227.Text.Trim), Val(TextBox226.Text.Trim), Label170.Text, Label169.Text, cli453, cli452, cli451, cli456,
                    chh68, Val(TextBox232.Text.Trim), Val(TextBox233.Text.Trim), Val(TextBox231.Text.Trim), Val(TextBox230.Text.Trim), Label172.Text, Label171.Text, cli460, cli459, cli458, cli463,
                    chh69, Val(TextBox236.Text.Trim), Val(TextBox237.Text.Trim), Val(TextBox235.Text.Trim), Val(TextBox234.Text.Trim), Label174.Text, Label173.Text, cli467, cli466, cli465, cli470,
                    chh70, Val(TextBox240.Text.Trim), Val(TextBox241.Text.Trim), Val(TextBox239.Text.Trim), Val(TextBox238.Text.Trim), Label176.Text, Label175.Text, cli474, cli473, cli472, cli477,
                    chh71, Val(TextBox244.Text.Trim), Val(TextBox245.Text.Trim), Val(TextBox243.Text.Trim), Val(TextBox242.Text.Trim), Label178.Text, Label177.Text, cli481, cli480, cli479, cli484,
                    chh75, Val(TextBox260.Text.Trim), Val(TextBox261.Text.Trim), Val(TextBox259.Text.Trim), Val(TextBox258.Text.Trim), Label186.Text, Label185.Text, cli509, cli508, cli507, cli512,
                    chh74, Val(TextBox256.Text.Trim), Val(TextBox257.Text.Trim), Val(TextBox255.Text.Trim), Val(TextBox254.Text.Trim), Label184.Text, Label183.Text, cli502, cli501, cli500, cli505,
                    chh73, Val(TextBox252.Text.Trim), Val(TextBox253.Text.Trim), Val(TextBox251.Text.Trim), Val(TextBox250.Text.Trim), Label182.Text, Label181.Text, cli495, cli494, cli493, cli498,
                    chh72, Val(TextBox248.Text.Trim), Val(TextBox249.Text.Trim), Val(TextBox247.Text.Trim), Val(TextBox246.Text.Trim), Label180.Text, Label179.Text, cli488, cli487, cli486, cli491,
                    chh80, Val(TextBox280.Text.Trim), Val(TextBox281.Text.Trim), Val(TextBox279.Text.Trim), Val(TextBox278.Text.Trim), Label197.Text, Label196.Text, cli544, cli543, cli542, cli547,
                    chh79, Val(TextBox276.Text.Trim), Val(TextBox277.Text.Trim), Val(TextBox275.Text.Trim), Val(TextBox274.Text.Trim), Label195.Text, Label194.Text, cli537, cli536, cli535, cli540,
                    chh78, Val(TextBox272.Text.Trim), Val(TextBox273.Text.Trim), Val(TextBox271.Text.Trim), Val(TextBox270.Text.Trim), Label193.Text, Label192.Text, cli530, cli529, cli528, cli533,
                    chh77, Val(TextBox268.Text.Trim), Val(TextBox269.Text.Trim), Val(TextBox267.Text.Trim), Val(TextBox266.Text.Trim), Label191.Text, Label190.Text, cli523, cli522, cli521, cli526,
                    chh76, Val(TextBox264.Text.Trim), Val(TextBox265.Text.Trim), Val(TextBox263.Text.Trim), Val(TextBox262.Text.Trim), Label189.Text, Label188.Text, cli516, cli515, cli514, cli519,
                    chh81, Val(TextBox284.Text.Trim), Val(TextBox285.Text.Trim), Val(TextBox283.Text.Trim), Val(TextBox282.Text.Trim), Label199.Text, Label198.Text, cli551, cli550, cli549, cli554,
                    chh82, Val(TextBox286.Text.Trim), Val(TextBox287.Text.Trim), Label200.Text, Label201.Text, cli560, cli561, cli562, cli556,
                    chh83, Val(TextBox289.Text.Trim), Val(TextBox288.Text.Trim), Val(TextBox290.Text.Trim), Val(TextBox291.Text.Trim), Label202.Text, Label203.Text, cli567, cli568, cli569, cli563,
                    chh86, TextBox304.Text.Trim, Val(TextBox305.Text.Trim), Val(TextBox306.Text.Trim), Val(TextBox303.Text.Trim), Val(TextBox302.Text.Trim), Label209.Text, Label208.Text, cli589, cli588, cli587, cli570,
                    chh85, TextBox299.Text.Trim, Val(TextBox300.Text.Trim), Val(TextBox301.Text.Trim), Val(TextBox298.Text.Trim), Val(TextBox297.Text.Trim), Label207.Text, Label206.Text, cli585, cli584, cli583, cli573,
                    chh84, TextBox294.Text.Trim, Val(TextBox295.Text.Trim), Val(TextBox296.Text.Trim), Val(TextBox293.Text.Trim), Val(TextBox292.Text.Trim), Label205.Text, Label204.Text, cli581, cli580, cli579, cli576,
                    chh87, Val(TextBox309.Text.Trim), Val(TextBox310.Text.Trim), Val(TextBox308.Text.Trim), Val(TextBox307.Text.Trim), Label211.Text, Label210.Text, cli593, cli592, cli591, cli596,
                    chh88, Val(TextBox311.Text.Trim), Val(TextBox312.Text.Trim), Label212.Text, Label213.Text, cli602, cli603, cli604, cli598, ComboBox6.Text.Trim,
                    chh89, Val(TextBox314.Text.Trim), Val(TextBox313.Text.Trim), Val(TextBox315.Text.Trim), Val(TextBox316.Text.Trim), Label215.Text, Label216.Text, cli609, cli610, cli611, cli605,
                    chh91, Val(TextBox322.Text.Trim), Val(TextBox321.Text.Trim), Val(TextBox323.Text.Trim), Val(TextBox324.Text.Trim), Label219.Text, Label220.Text, cli623, cli624, cli625, cli619,
                    chh90, Val(TextBox319.Text.Trim), Val(TextBox320.Text.Trim), Val(TextBox318.Text.Trim), Val(TextBox317.Text.Trim),
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            End If


        Catch ex As Exception
            ' Shows the exception text. A taa164 that was already cleared above stays cleared.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2673")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the invoice template page from the saved row whose taa01 equals t1. If none is found,
    ''' the page gets the blank template of ToolStripButton1 and the "not found" label shows.
    ''' </summary>
    Public Sub lode_t1(ByVal t1 As Integer)
        ' A failing assignment ends the load in the Catch. For example, a DBNull assigned to a
        ' Text property cannot convert to String. Controls filled before the failure keep their
        ' new values, and later ones keep those of the template shown before.
        Try
            Dim t1d As String
            Dim t2 As String
            t2 = "فاتورة"
            ' Zero and negative numbers return at once. The page, ToolStripLabel5, boi1 and bba1
            ' stay as they were; only a number that is missing from the table resets the page.
            If t1 < 1 Then
                Exit Sub
            End If

            ' Text form of the number for the quoted SQL literal: 5 becomes 5.
            t1d = CStr(t1)

            ' Matching on the number and the invoice marker together keeps a row of another taa02
            ' type with the same taa01 out of the result.
            strSQL12 = "select * from drarador014 where taa01 = '" & t1d & "' and taa02= '" & t2 & "'"
            data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
            data_set12 = New DataSet
            ' A fresh data_set12 each call. strSQL12, data_adapter12, kk12 and data_row12 are
            ' outer fields.
            data_adapter12.Fill(data_set12)
            ' -1 when the number is not stored. The Else branch then loads the blank template
            ' instead.
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 >= 0 Then
                ' With more than one match, the last row returned is the one shown.
                data_row12 = data_set12.Tables(0).Rows(kk12)
                ' boi1 is set to the same value on the not-found path below. Only bba1 differs:
                ' the stored taa01 here, 0 there.
                boi1 = "o"
                bba1 = data_row12("taa01")

                ' Val returns a Double that is then shown as text, so a stored 05 appears as 5 in
                ' the number box.
                ToolStripTextBox1.Text = Val(data_row12("taa01"))
                ' Header columns taa03 to taa05 go back into the controls that saave1 and updatee1
                ' read them from. ComboBox2 also supplies the taa05 group used by the default
                ' lookup in saave1.
                ToolStripLabel4.Text = data_row12("taa03")
                ComboBox1.Text = data_row12("taa04")
                ComboBox2.Text = data_row12("taa05")
                ' First element block, taa06 to taa17, twelve columns. CheckBox17 is the show
                ' flag. TextBox3 holds the text. TextBox4, TextBox5, TextBox2 and TextBox1 hold
                ' width, height, y and x. Label3 and Label2 hold font name and size. cli105,
                ' cli104 and cli103 hold bold, italic and underline, and cli102 the alignment.
                ' Later blocks repeat this pattern with their own controls; the save lists pass
                ' these as chh17, TextBox3, four Val values, the labels and the cli fields.
                If data_row12("taa06") = 1 Then
                    CheckBox17.Checked = True
                Else
                    CheckBox17.Checked = False
                End If
                ' Assigning the column object to Text converts it to String; numbers stored in the
                ' position columns come back as text and are read again by Val on save.
                TextBox3.Text = data_row12("taa07")
                TextBox4.Text = data_row12("taa08")
                TextBox5.Text = data_row12("taa09")
                TextBox2.Text = data_row12("taa10")
                TextBox1.Text = data_row12("taa11")
                Label3.Text = data_row12("taa12")
                Label2.Text = data_row12("taa13")
                ' Style columns hold 1 or 0. Any value other than 1 counts as off. The button
                ' colour follows the cli value, Gold for on and Transparent for off, so the
                ' buttons show what the save methods will write back.
                If data_row12("taa14") = 1 Then
                    cli105 = 1
                    Button105.BackColor = Color.Gold
                Else
                    cli105 = 0
                    Button105.BackColor = Color.Transparent
                End If
                If data_row12("taa15") = 1 Then
                    cli104 = 1
                    Button104.BackColor = Color.Gold
                Else
                    cli104 = 0
                    Button104.BackColor = Color.Transparent
                End If
                If data_row12("taa16") = 1 Then
                    cli103 = 1
                    Button103.BackColor = Color.Gold
                Else
                    cli103 = 0
                    Button103.BackColor = Color.Transparent
                End If
                ' Alignment takes 1, 2 or 3 and lights Button102, Button101 or Button2, clearing
                ' the other two. Any other stored value, 0 included, leaves cli102 and all three
                ' buttons as the previously shown template left them.
                If data_row12("taa17") = 1 Then
                    cli102 = 1
                    Button102.BackColor = Color.Gold
                    Button101.BackColor = Color.Transparent
                    Button2.BackColor = Color.Transparent
                ElseIf data_row12("taa17") = 2 Then
                    cli102 = 2
                    Button102.BackColor = Color.Transparent
                    Button101.BackColor = Color.Gold
                    Button2.BackColor = Color.Transparent
                ElseIf data_row12("taa17") = 3 Then
                    cli102 = 3
                    Button102.BackColor = Color.Transparent
                    Button101.BackColor = Color.Transparent
                    Button2.BackColor = Color.Gold
                End If
                ' taa18 to taa28, eleven columns with no text column: CheckBox18, TextBox11,
                ' TextBox21, TextBox7 and TextBox6 for the positions, Label52 and Label51, cli112
                ' to cli110 for the styles. It matches the chh18 block of the save lists.
                If data_row12("taa18") = 1 Then
                    CheckBox18.Checked = True
                Else
                    CheckBox18.Checked = False
                End If
                TextBox11.Text = data_row12("taa19")
                TextBox21.Text = data_row12("taa20")
                TextBox7.Text = data_row12("taa21")
                TextBox6.Text = data_row12("taa22")
                Label52.Text = data_row12("taa23")
                Label51.Text = data_row12("taa24")
                If data_row12("taa25") = 1 Then
                    cli112 = 1
                    Button112.BackColor = Color.Gold
                Else
                    cli112 = 0
                    Button112.BackColor = Color.Transparent
                End If
                If data_row12("taa26") = 1 Then
                    cli111 = 1
                    Button111.BackColor = Color.Gold
                Else
                    cli111 = 0
                    Button111.BackColor = Color.Transparent
                End If
                If data_row12("taa27") = 1 Then
                    cli110 = 1
                    Button110.BackColor = Color.Gold
                Else
                    cli110 = 0
                    Button110.BackColor = Color.Transparent
                End If
                ' A stored taa28 of 2 sets cli109 = 2 and leaves only Button108 gold. Button109
                ' and Button107 stand for 1 and 3.
                If data_row12("taa28") = 1 Then
                    cli109 = 1
                    Button109.BackColor = Color.Gold
                    Button108.BackColor = Color.Transparent
                    Button107.BackColor = Color.Transparent
                ElseIf data_row12("taa28") = 2 Then
                    cli109 = 2
                    Button109.BackColor = Color.Transparent
                    Button108.BackColor = Color.Gold
                    Button107.BackColor = Color.Transparent
                ElseIf data_row12("taa28") = 3 Then
                    cli109 = 3
                    Button109.BackColor = Color.Transparent
                    Button108.BackColor = Color.Transparent
                    Button107.BackColor = Color.Gold
                End If
                ' taa29 to taa39 for CheckBox19: TextBox31, TextBox36, TextBox26 and TextBox8 for
                ' width, height, y and x, Label54 and Label53 for the font, cli119 to cli117 for
                ' the styles.
                If data_row12("taa29") = 1 Then
                    CheckBox19.Checked = True
                Else
                    CheckBox19.Checked = False
                End If
                TextBox31.Text = data_row12("taa30")
                TextBox36.Text = data_row12("taa31")
                TextBox26.Text = data_row12("taa32")
                TextBox8.Text = data_row12("taa33")
                Label54.Text = data_row12("taa34")
                Label53.Text = data_row12("taa35")
                If data_row12("taa36") = 1 Then
                    cli119 = 1
                    Button119.BackColor = Color.Gold
                Else
                    cli119 = 0
                    Button119.BackColor = Color.Transparent
                End If
                If data_row12("taa37") = 1 Then
                    cli118 = 1
                    Button118.BackColor = Color.Gold
                Else
                    cli118 = 0
                    Button118.BackColor = Color.Transparent
                End If
                If data_row12("taa38") = 1 Then
                    cli117 = 1
                    Button117.BackColor = Color.Gold
                Else
                    cli117 = 0
                    Button117.BackColor = Color.Transparent
                End If
                ' Alignment in taa39 maps 1, 2, 3 to Button116, Button115 and Button114. Any other
                ' value leaves cli116 unchanged.
                If data_row12("taa39") = 1 Then
                    cli116 = 1
                    Button116.BackColor = Color.Gold
                    Button115.BackColor = Color.Transparent
                    Button114.BackColor = Color.Transparent
                ElseIf data_row12("taa39") = 2 Then
                    cli116 = 2
                    Button116.BackColor = Color.Transparent
                    Button115.BackColor = Color.Gold
                    Button114.BackColor = Color.Transparent
                ElseIf data_row12("taa39") = 3 Then
                    cli116 = 3
                    Button116.BackColor = Color.Transparent
                    Button115.BackColor = Color.Transparent
                    Button114.BackColor = Color.Gold
                End If
                ' taa40 to taa50 for CheckBox20: TextBox51, TextBox56, TextBox46 and TextBox41,
                ' then Label56, Label55 and cli126 to cli124. These pair with the chh20 block of
                ' the save lists.
                If data_row12("taa40") = 1 Then
                    CheckBox20.Checked = True
                Else
                    CheckBox20.Checked = False
                End If
                TextBox51.Text = data_row12("taa41")
                TextBox56.Text = data_row12("taa42")
                TextBox46.Text = data_row12("taa43")
                TextBox41.Text = data_row12("taa44")
                Label56.Text = data_row12("taa45")
                Label55.Text = data_row12("taa46")
                If data_row12("taa47") = 1 Then
                    cli126 = 1
                    Button126.BackColor = Color.Gold
                Else
                    cli126 = 0
                    Button126.BackColor = Color.Transparent
                End If
                If data_row12("taa48") = 1 Then
                    cli125 = 1
                    Button125.BackColor = Color.Gold
                Else
                    cli125 = 0
                    Button125.BackColor = Color.Transparent
                End If
                If data_row12("taa49") = 1 Then
                    cli124 = 1
                    Button124.BackColor = Color.Gold
                Else
                    cli124 = 0
                    Button124.BackColor = Color.Transparent
                End If
                ' taa50 follows the same three-way rule: cli123 takes 1, 2 or 3 and lights
                ' Button123, Button122 or Button121.
                If data_row12("taa50") = 1 Then
                    cli123 = 1
                    Button123.BackColor = Color.Gold
                    Button122.BackColor = Color.Transparent
                    Button121.BackColor = Color.Transparent
                ElseIf data_row12("taa50") = 2 Then
                    cli123 = 2
                    Button123.BackColor = Color.Transparent
                    Button122.BackColor = Color.Gold
                    Button121.BackColor = Color.Transparent
                ElseIf data_row12("taa50") = 3 Then
                    cli123 = 3
                    Button123.BackColor = Color.Transparent
                    Button122.BackColor = Color.Transparent
                    Button121.BackColor = Color.Gold
                End If
                ' taa51 to taa61 belong to CheckBox46 and the Button308 to Button303 set, although
                ' their controls are numbered after much later ones. The save lists pass chh46 in
                ' this same place, right after chh20, so columns follow the block order, not the
                ' control names.
                If data_row12("taa51") = 1 Then
                    CheckBox46.Checked = True
                Else
                    CheckBox46.Checked = False
                End If
                TextBox172.Text = data_row12("taa52")
                TextBox173.Text = data_row12("taa53")
                TextBox171.Text = data_row12("taa54")
                TextBox170.Text = data_row12("taa55")
                Label108.Text = data_row12("taa56")
                Label107.Text = data_row12("taa57")
                If data_row12("taa58") = 1 Then
                    cli308 = 1
                    Button308.BackColor = Color.Gold
                Else
                    cli308 = 0
                    Button308.BackColor = Color.Transparent
                End If
                If data_row12("taa59") = 1 Then
                    cli307 = 1
                    Button307.BackColor = Color.Gold
                Else
                    cli307 = 0
                    Button307.BackColor = Color.Transparent
                End If
                If data_row12("taa60") = 1 Then
                    cli306 = 1
                    Button306.BackColor = Color.Gold
                Else
                    cli306 = 0
                    Button306.BackColor = Color.Transparent
                End If
                ' cli305 in taa61: 1 lights Button305, 2 Button304, 3 Button303. Other values keep
                ' the earlier state.
                If data_row12("taa61") = 1 Then
                    cli305 = 1
                    Button305.BackColor = Color.Gold
                    Button304.BackColor = Color.Transparent
                    Button303.BackColor = Color.Transparent
                ElseIf data_row12("taa61") = 2 Then
                    cli305 = 2
                    Button305.BackColor = Color.Transparent
                    Button304.BackColor = Color.Gold
                    Button303.BackColor = Color.Transparent
                ElseIf data_row12("taa61") = 3 Then
                    cli305 = 3
                    Button305.BackColor = Color.Transparent
                    Button304.BackColor = Color.Transparent
                    Button303.BackColor = Color.Gold
                End If
                ' taa62 to taa72 for CheckBox21: TextBox80, TextBox81, TextBox79 and TextBox61 for
                ' the positions, Label58 and Label57, cli133 to cli131.
                If data_row12("taa62") = 1 Then
                    CheckBox21.Checked = True
                Else
                    CheckBox21.Checked = False
                End If
                TextBox80.Text = data_row12("taa63")
                TextBox81.Text = data_row12("taa64")
                TextBox79.Text = data_row12("taa65")
                TextBox61.Text = data_row12("taa66")
                Label58.Text = data_row12("taa67")
                Label57.Text = data_row12("taa68")
                If data_row12("taa69") = 1 Then
                    cli133 = 1
                    Button133.BackColor = Color.Gold
                Else
                    cli133 = 0
                    Button133.BackColor = Color.Transparent
                End If
                If data_row12("taa70") = 1 Then
                    cli132 = 1
                    Button132.BackColor = Color.Gold
                Else
                    cli132 = 0
                    Button132.BackColor = Color.Transparent
                End If
                If data_row12("taa71") = 1 Then
                    cli131 = 1
                    Button131.BackColor = Color.Gold
                Else
                    cli131 = 0
                    Button131.BackColor = Color.Transparent
                End If
                ' A stored 3 in taa72 sets cli130 = 3 with Button128 gold and Button130 and
                ' Button129 cleared.
                If data_row12("taa72") = 1 Then
                    cli130 = 1
                    Button130.BackColor = Color.Gold
                    Button129.BackColor = Color.Transparent
                    Button128.BackColor = Color.Transparent
                ElseIf data_row12("taa72") = 2 Then
                    cli130 = 2
                    Button130.BackColor = Color.Transparent
                    Button129.BackColor = Color.Gold
                    Button128.BackColor = Color.Transparent
                ElseIf data_row12("taa72") = 3 Then
                    cli130 = 3
                    Button130.BackColor = Color.Transparent
                    Button129.BackColor = Color.Transparent
                    Button128.BackColor = Color.Gold
                End If
                ' taa73 to taa83 for CheckBox22: TextBox84, TextBox85, TextBox83, TextBox82,
                ' Label60, Label59, cli140 to cli138.
                If data_row12("taa73") = 1 Then
                    CheckBox22.Checked = True
                Else
                    CheckBox22.Checked = False
                End If
                TextBox84.Text = data_row12("taa74")
                TextBox85.Text = data_row12("taa75")
                TextBox83.Text = data_row12("taa76")
                TextBox82.Text = data_row12("taa77")
                Label60.Text = data_row12("taa78")
                Label59.Text = data_row12("taa79")
                If data_row12("taa80") = 1 Then
                    cli140 = 1
                    Button140.BackColor = Color.Gold
                Else
                    cli140 = 0
                    Button140.BackColor = Color.Transparent
                End If
                If data_row12("taa81") = 1 Then
                    cli139 = 1
                    Button139.BackColor = Color.Gold
                Else
                    cli139 = 0
                    Button139.BackColor = Color.Transparent
                End If
                If data_row12("taa82") = 1 Then
                    cli138 = 1
                    Button138.BackColor = Color.Gold
                Else
                    cli138 = 0
                    Button138.BackColor = Color.Transparent
                End If
                ' cli137 in taa83 lights Button137, Button136 or Button135 for 1, 2 or 3.
                If data_row12("taa83") = 1 Then
                    cli137 = 1
                    Button137.BackColor = Color.Gold
                    Button136.BackColor = Color.Transparent
                    Button135.BackColor = Color.Transparent
                ElseIf data_row12("taa83") = 2 Then
                    cli137 = 2
                    Button137.BackColor = Color.Transparent
                    Button136.BackColor = Color.Gold
                    Button135.BackColor = Color.Transparent
                ElseIf data_row12("taa83") = 3 Then
                    cli137 = 3
                    Button137.BackColor = Color.Transparent
                    Button136.BackColor = Color.Transparent
                    Button135.BackColor = Color.Gold
                End If
                ' taa84 to taa94 for CheckBox23: TextBox88, TextBox89, TextBox87, TextBox86,
                ' Label62 and Label61, cli147 to cli145.
                If data_row12("taa84") = 1 Then
                    CheckBox23.Checked = True
                Else
                    CheckBox23.Checked = False
                End If
                TextBox88.Text = data_row12("taa85")
                TextBox89.Text = data_row12("taa86")
                TextBox87.Text = data_row12("taa87")
                TextBox86.Text = data_row12("taa88")
                Label62.Text = data_row12("taa89")
                Label61.Text = data_row12("taa90")
                If data_row12("taa91") = 1 Then
                    cli147 = 1
                    Button147.BackColor = Color.Gold
                Else
                    cli147 = 0
                    Button147.BackColor = Color.Transparent
                End If
                If data_row12("taa92") = 1 Then
                    cli146 = 1
                    Button146.BackColor = Color.Gold
                Else
                    cli146 = 0
                    Button146.BackColor = Color.Transparent
                End If
                If data_row12("taa93") = 1 Then
                    cli145 = 1
                    Button145.BackColor = Color.Gold
                Else
                    cli145 = 0
                    Button145.BackColor = Color.Transparent
                End If
                ' cli144 in taa94: 1, 2 and 3 light Button144, Button143 and Button142 in turn. A
                ' stored 0 leaves the previous template's choice showing.
                If data_row12("taa94") = 1 Then
                    cli144 = 1
                    Button144.BackColor = Color.Gold
                    Button143.BackColor = Color.Transparent
                    Button142.BackColor = Color.Transparent
                ElseIf data_row12("taa94") = 2 Then
                    cli144 = 2
                    Button144.BackColor = Color.Transparent
                    Button143.BackColor = Color.Gold
                    Button142.BackColor = Color.Transparent
                ElseIf data_row12("taa94") = 3 Then
                    cli144 = 3
                    Button144.BackColor = Color.Transparent
                    Button143.BackColor = Color.Transparent
                    Button142.BackColor = Color.Gold
                End If
                ' taa95 to taa105 for CheckBox24: TextBox92, TextBox93, TextBox91, TextBox90,
                ' Label64, Label63, cli154 to cli152. This is the last full positional block
                ' before the table-column blocks.
                If data_row12("taa95") = 1 Then
                    CheckBox24.Checked = True
                Else
                    CheckBox24.Checked = False
                End If
                TextBox92.Text = data_row12("taa96")
                TextBox93.Text = data_row12("taa97")
                TextBox91.Text = data_row12("taa98")
                TextBox90.Text = data_row12("taa99")
                Label64.Text = data_row12("taa100")
                Label63.Text = data_row12("taa101")
                If data_row12("taa102") = 1 Then
                    cli154 = 1
                    Button154.BackColor = Color.Gold
                Else
                    cli154 = 0
                    Button154.BackColor = Color.Transparent
                End If
                If data_row12("taa103") = 1 Then
                    cli153 = 1
                    Button153.BackColor = Color.Gold
                Else
                    cli153 = 0
                    Button153.BackColor = Color.Transparent
                End If
                If data_row12("taa104") = 1 Then
                    cli152 = 1
                    Button152.BackColor = Color.Gold
                Else
                    cli152 = 0
                    Button152.BackColor = Color.Transparent
                End If
                ' cli151 in taa105 lights Button151, Button150 or Button149.
                If data_row12("taa105") = 1 Then
                    cli151 = 1
                    Button151.BackColor = Color.Gold
                    Button150.BackColor = Color.Transparent
                    Button149.BackColor = Color.Transparent
                ElseIf data_row12("taa105") = 2 Then
                    cli151 = 2
                    Button151.BackColor = Color.Transparent
                    Button150.BackColor = Color.Gold
                    Button149.BackColor = Color.Transparent
                ElseIf data_row12("taa105") = 3 Then
                    cli151 = 3
                    Button151.BackColor = Color.Transparent
                    Button150.BackColor = Color.Transparent
                    Button149.BackColor = Color.Gold
                End If
                ' taa106 to taa114 open the table-column blocks, nine columns each. There are only
                ' two positions, TextBox96 for width and TextBox94 for x, then Label66, Label65
                ' and cli161 to cli158. The save lists pass just two Val values for these blocks,
                ' so adding a height or y here would shift every later column.
                If data_row12("taa106") = 1 Then
                    CheckBox25.Checked = True
                Else
                    CheckBox25.Checked = False
                End If
                TextBox96.Text = data_row12("taa107")
                TextBox94.Text = data_row12("taa108")
                Label66.Text = data_row12("taa109")
                Label65.Text = data_row12("taa110")
                If data_row12("taa111") = 1 Then
                    cli161 = 1
                    Button161.BackColor = Color.Gold
                Else
                    cli161 = 0
                    Button161.BackColor = Color.Transparent
                End If
                If data_row12("taa112") = 1 Then
                    cli160 = 1
                    Button160.BackColor = Color.Gold
                Else
                    cli160 = 0
                    Button160.BackColor = Color.Transparent
                End If
                If data_row12("taa113") = 1 Then
                    cli159 = 1
                    Button159.BackColor = Color.Gold
                Else
                    cli159 = 0
                    Button159.BackColor = Color.Transparent
                End If
                ' cli158 in taa114: 1, 2, 3 light Button158, Button157 and Button156.
                If data_row12("taa114") = 1 Then
                    cli158 = 1
                    Button158.BackColor = Color.Gold
                    Button157.BackColor = Color.Transparent
                    Button156.BackColor = Color.Transparent
                ElseIf data_row12("taa114") = 2 Then
                    cli158 = 2
                    Button158.BackColor = Color.Transparent
                    Button157.BackColor = Color.Gold
                    Button156.BackColor = Color.Transparent
                ElseIf data_row12("taa114") = 3 Then
                    cli158 = 3
                    Button158.BackColor = Color.Transparent
                    Button157.BackColor = Color.Transparent
                    Button156.BackColor = Color.Gold
                End If
                ' taa115 to taa123 for CheckBox26, another table column: TextBox100 for width,
                ' TextBox98 for x, Label68 and Label67, cli168 to cli166.
                If data_row12("taa115") = 1 Then
                    CheckBox26.Checked = True
                Else
                    CheckBox26.Checked = False
                End If
                TextBox100.Text = data_row12("taa116")
                TextBox98.Text = data_row12("taa117")
                Label68.Text = data_row12("taa118")
                Label67.Text = data_row12("taa119")
                If data_row12("taa120") = 1 Then
                    cli168 = 1
                    Button168.BackColor = Color.Gold
                Else
                    cli168 = 0
                    Button168.BackColor = Color.Transparent
                End If
                If data_row12("taa121") = 1 Then
                    cli167 = 1
                    Button167.BackColor = Color.Gold
                Else
                    cli167 = 0
                    Button167.BackColor = Color.Transparent
                End If
                If data_row12("taa122") = 1 Then
                    cli166 = 1
                    Button166.BackColor = Color.Gold
                Else
                    cli166 = 0
                    Button166.BackColor = Color.Transparent
                End If
                ' cli165 in taa123 lights Button165, Button164 or Button163.
                If data_row12("taa123") = 1 Then
                    cli165 = 1
                    Button165.BackColor = Color.Gold
                    Button164.BackColor = Color.Transparent
                    Button163.BackColor = Color.Transparent
                ElseIf data_row12("taa123") = 2 Then
                    cli165 = 2
                    Button165.BackColor = Color.Transparent
                    Button164.BackColor = Color.Gold
                    Button163.BackColor = Color.Transparent
                ElseIf data_row12("taa123") = 3 Then
                    cli165 = 3
                    Button165.BackColor = Color.Transparent
                    Button164.BackColor = Color.Transparent
                    Button163.BackColor = Color.Gold
                End If
                ' taa124 to taa132 for CheckBox27: TextBox104 and TextBox102, Label70, Label69,
                ' cli175 to cli173.
                If data_row12("taa124") = 1 Then
                    CheckBox27.Checked = True
                Else
                    CheckBox27.Checked = False
                End If
                TextBox104.Text = data_row12("taa125")
                TextBox102.Text = data_row12("taa126")
                Label70.Text = data_row12("taa127")
                Label69.Text = data_row12("taa128")
                If data_row12("taa129") = 1 Then
                    cli175 = 1
                    Button175.BackColor = Color.Gold
                Else
                    cli175 = 0
                    Button175.BackColor = Color.Transparent
                End If
                If data_row12("taa130") = 1 Then
                    cli174 = 1
                    Button174.BackColor = Color.Gold
                Else
                    cli174 = 0
                    Button174.BackColor = Color.Transparent
                End If
                If data_row12("taa131") = 1 Then
                    cli173 = 1
                    Button173.BackColor = Color.Gold
                Else
                    cli173 = 0
                    Button173.BackColor = Color.Transparent
                End If
                ' A stored taa132 of 1 sets cli172 = 1 and leaves only Button172 gold.
                If data_row12("taa132") = 1 Then
                    cli172 = 1
                    Button172.BackColor = Color.Gold
                    Button171.BackColor = Color.Transparent
                    Button170.BackColor = Color.Transparent
                ElseIf data_row12("taa132") = 2 Then
                    cli172 = 2
                    Button172.BackColor = Color.Transparent
                    Button171.BackColor = Color.Gold
                    Button170.BackColor = Color.Transparent
                ElseIf data_row12("taa132") = 3 Then
                    cli172 = 3
                    Button172.BackColor = Color.Transparent
                    Button171.BackColor = Color.Transparent
                    Button170.BackColor = Color.Gold
                End If
                ' taa133 to taa141 for CheckBox28: TextBox108 and TextBox106, Label72 and Label71,
                ' cli182 to cli180.
                If data_row12("taa133") = 1 Then
                    CheckBox28.Checked = True
                Else
                    CheckBox28.Checked = False
                End If
                TextBox108.Text = data_row12("taa134")
                TextBox106.Text = data_row12("taa135")
                Label72.Text = data_row12("taa136")
                Label71.Text = data_row12("taa137")
                If data_row12("taa138") = 1 Then
                    cli182 = 1
                    Button182.BackColor = Color.Gold
                Else
                    cli182 = 0
                    Button182.BackColor = Color.Transparent
                End If
                If data_row12("taa139") = 1 Then
                    cli181 = 1
                    Button181.BackColor = Color.Gold
                Else
                    cli181 = 0
                    Button181.BackColor = Color.Transparent
                End If
                If data_row12("taa140") = 1 Then
                    cli180 = 1
                    Button180.BackColor = Color.Gold
                Else
                    cli180 = 0
                    Button180.BackColor = Color.Transparent
                End If
                ' cli179 in taa141: 1 Button179, 2 Button178, 3 Button177.
                If data_row12("taa141") = 1 Then
                    cli179 = 1
                    Button179.BackColor = Color.Gold
                    Button178.BackColor = Color.Transparent
                    Button177.BackColor = Color.Transparent
                ElseIf data_row12("taa141") = 2 Then
                    cli179 = 2
                    Button179.BackColor = Color.Transparent
                    Button178.BackColor = Color.Gold
                    Button177.BackColor = Color.Transparent
                ElseIf data_row12("taa141") = 3 Then
                    cli179 = 3
                    Button179.BackColor = Color.Transparent
                    Button178.BackColor = Color.Transparent
                    Button177.BackColor = Color.Gold
                End If
                ' taa142 to taa150 for CheckBox29: TextBox112 and TextBox110, Label74 and Label73,
                ' cli189 to cli187.
                If data_row12("taa142") = 1 Then
                    CheckBox29.Checked = True
                Else
                    CheckBox29.Checked = False
                End If
                TextBox112.Text = data_row12("taa143")
                TextBox110.Text = data_row12("taa144")
                Label74.Text = data_row12("taa145")
                Label73.Text = data_row12("taa146")
                If data_row12("taa147") = 1 Then
                    cli189 = 1
                    Button189.BackColor = Color.Gold
                Else
                    cli189 = 0
                    Button189.BackColor = Color.Transparent
                End If
                If data_row12("taa148") = 1 Then
                    cli188 = 1
                    Button188.BackColor = Color.Gold
                Else
                    cli188 = 0
                    Button188.BackColor = Color.Transparent
                End If
                If data_row12("taa149") = 1 Then
                    cli187 = 1
                    Button187.BackColor = Color.Gold
                Else
                    cli187 = 0
                    Button187.BackColor = Color.Transparent
                End If
                ' cli186 in taa150 lights Button186, Button185 or Button184; other values keep the
                ' prior state.
                If data_row12("taa150") = 1 Then
                    cli186 = 1
                    Button186.BackColor = Color.Gold
                    Button185.BackColor = Color.Transparent
                    Button184.BackColor = Color.Transparent
                ElseIf data_row12("taa150") = 2 Then
                    cli186 = 2
                    Button186.BackColor = Color.Transparent
                    Button185.BackColor = Color.Gold
                    Button184.BackColor = Color.Transparent
                ElseIf data_row12("taa150") = 3 Then
                    cli186 = 3
                    Button186.BackColor = Color.Transparent
                    Button185.BackColor = Color.Transparent
                    Button184.BackColor = Color.Gold
                End If
                ' taa151 to taa159 for CheckBox30: TextBox116 and TextBox114, Label76 and Label75,
                ' cli196 to cli194.
                If data_row12("taa151") = 1 Then
                    CheckBox30.Checked = True
                Else
                    CheckBox30.Checked = False
                End If
                TextBox116.Text = data_row12("taa152")
                TextBox114.Text = data_row12("taa153")
                Label76.Text = data_row12("taa154")
                Label75.Text = data_row12("taa155")
                If data_row12("taa156") = 1 Then
                    cli196 = 1
                    Button196.BackColor = Color.Gold
                Else
                    cli196 = 0
                    Button196.BackColor = Color.Transparent
                End If
                If data_row12("taa157") = 1 Then
                    cli195 = 1
                    Button195.BackColor = Color.Gold
                Else
                    cli195 = 0
                    Button195.BackColor = Color.Transparent
                End If
                If data_row12("taa158") = 1 Then
                    cli194 = 1
                    Button194.BackColor = Color.Gold
                Else
                    cli194 = 0
                    Button194.BackColor = Color.Transparent
                End If
                ' cli193 in taa159: Button193, Button192 or Button191 for 1, 2 or 3.
                If data_row12("taa159") = 1 Then
                    cli193 = 1
                    Button193.BackColor = Color.Gold
                    Button192.BackColor = Color.Transparent
                    Button191.BackColor = Color.Transparent
                ElseIf data_row12("taa159") = 2 Then
                    cli193 = 2
                    Button193.BackColor = Color.Transparent
                    Button192.BackColor = Color.Gold
                    Button191.BackColor = Color.Transparent
                ElseIf data_row12("taa159") = 3 Then
                    cli193 = 3
                    Button193.BackColor = Color.Transparent
                    Button192.BackColor = Color.Transparent
                    Button191.BackColor = Color.Gold
                End If
                ' taa160 to taa169 for CheckBox31, ten columns instead of nine. taa164, the
                ' default-template flag, sits between the font name in taa163 and the font size in
                ' taa165, which is why both save lists place chh16 between Label78 and Label77.
                If data_row12("taa160") = 1 Then
                    CheckBox31.Checked = True
                Else
                    CheckBox31.Checked = False
                End If
                TextBox120.Text = data_row12("taa161")
                TextBox118.Text = data_row12("taa162")
                Label78.Text = data_row12("taa163")
                ' Restores the default box from taa164. Saving this template again with the box
                ' still ticked makes updatee1 clear and rewrite the flags.
                If data_row12("taa164") = 1 Then
                    CheckBox16.Checked = True
                Else
                    CheckBox16.Checked = False
                End If
                Label77.Text = data_row12("taa165")
                If data_row12("taa166") = 1 Then
                    cli203 = 1
                    Button203.BackColor = Color.Gold
                Else
                    cli203 = 0
                    Button203.BackColor = Color.Transparent
                End If
                If data_row12("taa167") = 1 Then
                    cli202 = 1
                    Button202.BackColor = Color.Gold
                Else
                    cli202 = 0
                    Button202.BackColor = Color.Transparent
                End If
                If data_row12("taa168") = 1 Then
                    cli201 = 1
                    Button201.BackColor = Color.Gold
                Else
                    cli201 = 0
                    Button201.BackColor = Color.Transparent
                End If
                ' cli200 in taa169 lights Button200, Button199 or Button198.
                If data_row12("taa169") = 1 Then
                    cli200 = 1
                    Button200.BackColor = Color.Gold
                    Button199.BackColor = Color.Transparent
                    Button198.BackColor = Color.Transparent
                ElseIf data_row12("taa169") = 2 Then
                    cli200 = 2
                    Button200.BackColor = Color.Transparent
                    Button199.BackColor = Color.Gold
                    Button198.BackColor = Color.Transparent
                ElseIf data_row12("taa169") = 3 Then
                    cli200 = 3
                    Button200.BackColor = Color.Transparent
                    Button199.BackColor = Color.Transparent
                    Button198.BackColor = Color.Gold
                End If
                ' taa170 to taa178 for CheckBox32: TextBox124 and TextBox122, Label80 and Label79,
                ' cli210 to cli208.
                If data_row12("taa170") = 1 Then
                    CheckBox32.Checked = True
                Else
                    CheckBox32.Checked = False
                End If
                TextBox124.Text = data_row12("taa171")
                TextBox122.Text = data_row12("taa172")
                Label80.Text = data_row12("taa173")
                Label79.Text = data_row12("taa174")
                If data_row12("taa175") = 1 Then
                    cli210 = 1
                    Button210.BackColor = Color.Gold
                Else
                    cli210 = 0
                    Button210.BackColor = Color.Transparent
                End If
                If data_row12("taa176") = 1 Then
                    cli209 = 1
                    Button209.BackColor = Color.Gold
                Else
                    cli209 = 0
                    Button209.BackColor = Color.Transparent
                End If
                If data_row12("taa177") = 1 Then
                    cli208 = 1
                    Button208.BackColor = Color.Gold
                Else
                    cli208 = 0
                    Button208.BackColor = Color.Transparent
                End If
                ' cli207 in taa178: 1, 2, 3 light Button207, Button206 and Button205.
                If data_row12("taa178") = 1 Then
                    cli207 = 1
                    Button207.BackColor = Color.Gold
                    Button206.BackColor = Color.Transparent
                    Button205.BackColor = Color.Transparent
                ElseIf data_row12("taa178") = 2 Then
                    cli207 = 2
                    Button207.BackColor = Color.Transparent
                    Button206.BackColor = Color.Gold
                    Button205.BackColor = Color.Transparent
                ElseIf data_row12("taa178") = 3 Then
                    cli207 = 3
                    Button207.BackColor = Color.Transparent
                    Button206.BackColor = Color.Transparent
                    Button205.BackColor = Color.Gold
                End If
                ' taa179 to taa187 for CheckBox33: TextBox128 and TextBox126, Label82 and Label81,
                ' cli217 to cli215.
                If data_row12("taa179") = 1 Then
                    CheckBox33.Checked = True
                Else
                    CheckBox33.Checked = False
                End If
                TextBox128.Text = data_row12("taa180")
                TextBox126.Text = data_row12("taa181")
                Label82.Text = data_row12("taa182")
                Label81.Text = data_row12("taa183")
                If data_row12("taa184") = 1 Then
                    cli217 = 1
                    Button217.BackColor = Color.Gold
                Else
                    cli217 = 0
                    Button217.BackColor = Color.Transparent
                End If
                If data_row12("taa185") = 1 Then
                    cli216 = 1
                    Button216.BackColor = Color.Gold
                Else
                    cli216 = 0
                    Button216.BackColor = Color.Transparent
                End If
                If data_row12("taa186") = 1 Then
                    cli215 = 1
                    Button215.BackColor = Color.Gold
                Else
                    cli215 = 0
                    Button215.BackColor = Color.Transparent
                End If
                ' cli214 in taa187 lights Button214, Button213 or Button212.
                If data_row12("taa187") = 1 Then
                    cli214 = 1
                    Button214.BackColor = Color.Gold
                    Button213.BackColor = Color.Transparent
                    Button212.BackColor = Color.Transparent
                ElseIf data_row12("taa187") = 2 Then
                    cli214 = 2
                    Button214.BackColor = Color.Transparent
                    Button213.BackColor = Color.Gold
                    Button212.BackColor = Color.Transparent
                ElseIf data_row12("taa187") = 3 Then
                    cli214 = 3
                    Button214.BackColor = Color.Transparent
                    Button213.BackColor = Color.Transparent
                    Button212.BackColor = Color.Gold
                End If
                ' taa188 to taa196 for CheckBox34: TextBox132 and TextBox130, Label84 and Label83,
                ' cli224 to cli222.
                If data_row12("taa188") = 1 Then
                    CheckBox34.Checked = True
                Else
                    CheckBox34.Checked = False
                End If
                TextBox132.Text = data_row12("taa189")
                TextBox130.Text = data_row12("taa190")
                Label84.Text = data_row12("taa191")
                Label83.Text = data_row12("taa192")
                If data_row12("taa193") = 1 Then
                    cli224 = 1
                    Button224.BackColor = Color.Gold
                Else
                    cli224 = 0
                    Button224.BackColor = Color.Transparent
                End If
                If data_row12("taa194") = 1 Then
                    cli223 = 1
                    Button223.BackColor = Color.Gold
                Else
                    cli223 = 0
                    Button223.BackColor = Color.Transparent
                End If
                If data_row12("taa195") = 1 Then
                    cli222 = 1
                    Button222.BackColor = Color.Gold
                Else
                    cli222 = 0
                    Button222.BackColor = Color.Transparent
                End If
                ' A stored 2 in taa196 sets cli221 = 2 and leaves Button220 gold.
                If data_row12("taa196") = 1 Then
                    cli221 = 1
                    Button221.BackColor = Color.Gold
                    Button220.BackColor = Color.Transparent
                    Button219.BackColor = Color.Transparent
                ElseIf data_row12("taa196") = 2 Then
                    cli221 = 2
                    Button221.BackColor = Color.Transparent
                    Button220.BackColor = Color.Gold
                    Button219.BackColor = Color.Transparent
                ElseIf data_row12("taa196") = 3 Then
                    cli221 = 3
                    Button221.BackColor = Color.Transparent
                    Button220.BackColor = Color.Transparent
                    Button219.BackColor = Color.Gold
                End If
                ' taa197 to taa205 for CheckBox35, the last table-column block of this run:
                ' TextBox136 and TextBox134, Label86 and Label85, cli231 to cli229.
                If data_row12("taa197") = 1 Then
                    CheckBox35.Checked = True
                Else
                    CheckBox35.Checked = False
                End If
                TextBox136.Text = data_row12("taa198")
                TextBox134.Text = data_row12("taa199")
                Label86.Text = data_row12("taa200")
                Label85.Text = data_row12("taa201")
                If data_row12("taa202") = 1 Then
                    cli231 = 1
                    Button231.BackColor = Color.Gold
                Else
                    cli231 = 0
                    Button231.BackColor = Color.Transparent
                End If
                If data_row12("taa203") = 1 Then
                    cli230 = 1
                    Button230.BackColor = Color.Gold
                Else
                    cli230 = 0
                    Button230.BackColor = Color.Transparent
                End If
                If data_row12("taa204") = 1 Then
                    cli229 = 1
                    Button229.BackColor = Color.Gold
                Else
                    cli229 = 0
                    Button229.BackColor = Color.Transparent
                End If
                ' cli228 in taa205: Button228, Button227 or Button226 for 1, 2 or 3.
                If data_row12("taa205") = 1 Then
                    cli228 = 1
                    Button228.BackColor = Color.Gold
                    Button227.BackColor = Color.Transparent
                    Button226.BackColor = Color.Transparent
                ElseIf data_row12("taa205") = 2 Then
                    cli228 = 2
                    Button228.BackColor = Color.Transparent
                    Button227.BackColor = Color.Gold
                    Button226.BackColor = Color.Transparent
                ElseIf data_row12("taa205") = 3 Then
                    cli228 = 3
                    Button228.BackColor = Color.Transparent
                    Button227.BackColor = Color.Transparent
                    Button226.BackColor = Color.Gold
                End If
                ' From taa206 the blocks return to eleven columns with full positions. CheckBox36
                ' takes TextBox140, TextBox141, TextBox139 and TextBox138 for width, height, y and
                ' x, then Label88, Label87 and cli238 to cli236.
                If data_row12("taa206") = 1 Then
                    CheckBox36.Checked = True
                Else
                    CheckBox36.Checked = False
                End If
                TextBox140.Text = data_row12("taa207")
                TextBox141.Text = data_row12("taa208")
                TextBox139.Text = data_row12("taa209")
                TextBox138.Text = data_row12("taa210")
                Label88.Text = data_row12("taa211")
                Label87.Text = data_row12("taa212")
                If data_row12("taa213") = 1 Then
                    cli238 = 1
                    Button238.BackColor = Color.Gold
                Else
                    cli238 = 0
                    Button238.BackColor = Color.Transparent
                End If
                If data_row12("taa214") = 1 Then
                    cli237 = 1
                    Button237.BackColor = Color.Gold
                Else
                    cli237 = 0
                    Button237.BackColor = Color.Transparent
                End If
                If data_row12("taa215") = 1 Then
                    cli236 = 1
                    Button236.BackColor = Color.Gold
                Else
                    cli236 = 0
                    Button236.BackColor = Color.Transparent
                End If
                ' cli235 in taa216 lights Button235, Button234 or Button233.
                If data_row12("taa216") = 1 Then
                    cli235 = 1
                    Button235.BackColor = Color.Gold
                    Button234.BackColor = Color.Transparent
                    Button233.BackColor = Color.Transparent
                ElseIf data_row12("taa216") = 2 Then
                    cli235 = 2
                    Button235.BackColor = Color.Transparent
                    Button234.BackColor = Color.Gold
                    Button233.BackColor = Color.Transparent
                ElseIf data_row12("taa216") = 3 Then
                    cli235 = 3
                    Button235.BackColor = Color.Transparent
                    Button234.BackColor = Color.Transparent
                    Button233.BackColor = Color.Gold
                End If
                ' taa217 to taa227 for CheckBox37: TextBox144, TextBox145, TextBox143, TextBox142,
                ' Label90, Label89, cli245 to cli243.
                If data_row12("taa217") = 1 Then
                    CheckBox37.Checked = True
                Else
                    CheckBox37.Checked = False
                End If
                TextBox144.Text = data_row12("taa218")
                TextBox145.Text = data_row12("taa219")
                TextBox143.Text = data_row12("taa220")
                TextBox142.Text = data_row12("taa221")
                Label90.Text = data_row12("taa222")
                Label89.Text = data_row12("taa223")
                If data_row12("taa224") = 1 Then
                    cli245 = 1
                    Button245.BackColor = Color.Gold
                Else
                    cli245 = 0
                    Button245.BackColor = Color.Transparent
                End If
                If data_row12("taa225") = 1 Then
                    cli244 = 1
                    Button244.BackColor = Color.Gold
                Else
                    cli244 = 0
                    Button244.BackColor = Color.Transparent
                End If
                If data_row12("taa226") = 1 Then
                    cli243 = 1
                    Button243.BackColor = Color.Gold
                Else
                    cli243 = 0
                    Button243.BackColor = Color.Transparent
                End If
                ' cli242 in taa227: 1 Button242, 2 Button241, 3 Button240.
                If data_row12("taa227") = 1 Then
                    cli242 = 1
                    Button242.BackColor = Color.Gold
                    Button241.BackColor = Color.Transparent
                    Button240.BackColor = Color.Transparent
                ElseIf data_row12("taa227") = 2 Then
                    cli242 = 2
                    Button242.BackColor = Color.Transparent
                    Button241.BackColor = Color.Gold
                    Button240.BackColor = Color.Transparent
                ElseIf data_row12("taa227") = 3 Then
                    cli242 = 3
                    Button242.BackColor = Color.Transparent
                    Button241.BackColor = Color.Transparent
                    Button240.BackColor = Color.Gold
                End If
                ' taa228 to taa238 for CheckBox38: TextBox148, TextBox149, TextBox147, TextBox146,
                ' Label92 and Label91, cli252 to cli250.
                If data_row12("taa228") = 1 Then
                    CheckBox38.Checked = True
                Else
                    CheckBox38.Checked = False
                End If
                TextBox148.Text = data_row12("taa229")
                TextBox149.Text = data_row12("taa230")
                TextBox147.Text = data_row12("taa231")
                TextBox146.Text = data_row12("taa232")
                Label92.Text = data_row12("taa233")
                Label91.Text = data_row12("taa234")
                If data_row12("taa235") = 1 Then
                    cli252 = 1
                    Button252.BackColor = Color.Gold
                Else
                    cli252 = 0
                    Button252.BackColor = Color.Transparent
                End If
                If data_row12("taa236") = 1 Then
                    cli251 = 1
                    Button251.BackColor = Color.Gold
                Else
                    cli251 = 0
                    Button251.BackColor = Color.Transparent
                End If
                If data_row12("taa237") = 1 Then
                    cli250 = 1
                    Button250.BackColor = Color.Gold
                Else
                    cli250 = 0
                    Button250.BackColor = Color.Transparent
                End If
                ' cli249 in taa238 lights Button249, Button248 or Button247.
                If data_row12("taa238") = 1 Then
                    cli249 = 1
                    Button249.BackColor = Color.Gold
                    Button248.BackColor = Color.Transparent
                    Button247.BackColor = Color.Transparent
                ElseIf data_row12("taa238") = 2 Then
                    cli249 = 2
                    Button249.BackColor = Color.Transparent
                    Button248.BackColor = Color.Gold
                    Button247.BackColor = Color.Transparent
                ElseIf data_row12("taa238") = 3 Then
                    cli249 = 3
                    Button249.BackColor = Color.Transparent
                    Button248.BackColor = Color.Transparent
                    Button247.BackColor = Color.Gold
                End If
                ' taa239 to taa249 for CheckBox39: TextBox152, TextBox153, TextBox151, TextBox150,
                ' Label94 and Label93, cli259 to cli257.
                If data_row12("taa239") = 1 Then
                    CheckBox39.Checked = True
                Else
                    CheckBox39.Checked = False
                End If
                TextBox152.Text = data_row12("taa240")
                TextBox153.Text = data_row12("taa241")
                TextBox151.Text = data_row12("taa242")
                TextBox150.Text = data_row12("taa243")
                Label94.Text = data_row12("taa244")
                Label93.Text = data_row12("taa245")
                If data_row12("taa246") = 1 Then
                    cli259 = 1
                    Button259.BackColor = Color.Gold
                Else
                    cli259 = 0
                    Button259.BackColor = Color.Transparent
                End If
                If data_row12("taa247") = 1 Then
                    cli258 = 1
                    Button258.BackColor = Color.Gold
                Else
                    cli258 = 0
                    Button258.BackColor = Color.Transparent
                End If
                If data_row12("taa248") = 1 Then
                    cli257 = 1
                    Button257.BackColor = Color.Gold
                Else
                    cli257 = 0
                    Button257.BackColor = Color.Transparent
                End If
                ' cli256 in taa249: 1, 2, 3 light Button256, Button255 and Button254.
                If data_row12("taa249") = 1 Then
                    cli256 = 1
                    Button256.BackColor = Color.Gold
                    Button255.BackColor = Color.Transparent
                    Button254.BackColor = Color.Transparent
                ElseIf data_row12("taa249") = 2 Then
                    cli256 = 2
                    Button256.BackColor = Color.Transparent
                    Button255.BackColor = Color.Gold
                    Button254.BackColor = Color.Transparent
                ElseIf data_row12("taa249") = 3 Then
                    cli256 = 3
                    Button256.BackColor = Color.Transparent
                    Button255.BackColor = Color.Transparent
                    Button254.BackColor = Color.Gold
                End If
                ' taa250 to taa260 for CheckBox40: TextBox156, TextBox157, TextBox155, TextBox154,
                ' Label96 and Label95, cli266 to cli264.
                If data_row12("taa250") = 1 Then
                    CheckBox40.Checked = True
                Else
                    CheckBox40.Checked = False
                End If
                TextBox156.Text = data_row12("taa251")
                TextBox157.Text = data_row12("taa252")
                TextBox155.Text = data_row12("taa253")
                TextBox154.Text = data_row12("taa254")
                Label96.Text = data_row12("taa255")
                Label95.Text = data_row12("taa256")
                If data_row12("taa257") = 1 Then
                    cli266 = 1
                    Button266.BackColor = Color.Gold
                Else
                    cli266 = 0
                    Button266.BackColor = Color.Transparent
                End If
                If data_row12("taa258") = 1 Then
                    cli265 = 1
                    Button265.BackColor = Color.Gold
                Else
                    cli265 = 0
                    Button265.BackColor = Color.Transparent
                End If
                If data_row12("taa259") = 1 Then
                    cli264 = 1
                    Button264.BackColor = Color.Gold
                Else
                    cli264 = 0
                    Button264.BackColor = Color.Transparent
                End If
                ' cli263 in taa260 lights Button263, Button262 or Button261.
                If data_row12("taa260") = 1 Then
                    cli263 = 1
                    Button263.BackColor = Color.Gold
                    Button262.BackColor = Color.Transparent
                    Button261.BackColor = Color.Transparent
                ElseIf data_row12("taa260") = 2 Then
                    cli263 = 2
                    Button263.BackColor = Color.Transparent
                    Button262.BackColor = Color.Gold
                    Button261.BackColor = Color.Transparent
                ElseIf data_row12("taa260") = 3 Then
                    cli263 = 3
                    Button263.BackColor = Color.Transparent
                    Button262.BackColor = Color.Transparent
                    Button261.BackColor = Color.Gold
                End If
                ' taa261 to taa271 for CheckBox41: TextBox160, TextBox161, TextBox159, TextBox158,
                ' Label98 and Label97, cli273 to cli271.
                If data_row12("taa261") = 1 Then
                    CheckBox41.Checked = True
                Else
                    CheckBox41.Checked = False
                End If
                TextBox160.Text = data_row12("taa262")
                TextBox161.Text = data_row12("taa263")
                TextBox159.Text = data_row12("taa264")
                TextBox158.Text = data_row12("taa265")
                Label98.Text = data_row12("taa266")
                Label97.Text = data_row12("taa267")
                If data_row12("taa268") = 1 Then
                    cli273 = 1
                    Button273.BackColor = Color.Gold
                Else
                    cli273 = 0
                    Button273.BackColor = Color.Transparent
                End If
                If data_row12("taa269") = 1 Then
                    cli272 = 1
                    Button272.BackColor = Color.Gold
                Else
                    cli272 = 0
                    Button272.BackColor = Color.Transparent
                End If
                If data_row12("taa270") = 1 Then
                    cli271 = 1
                    Button271.BackColor = Color.Gold
                Else
                    cli271 = 0
                    Button271.BackColor = Color.Transparent
                End If
                ' A stored 3 in taa271 sets cli270 = 3 with only Button268 gold.
                If data_row12("taa271") = 1 Then
                    cli270 = 1
                    Button270.BackColor = Color.Gold
                    Button269.BackColor = Color.Transparent
                    Button268.BackColor = Color.Transparent
                ElseIf data_row12("taa271") = 2 Then
                    cli270 = 2
                    Button270.BackColor = Color.Transparent
                    Button269.BackColor = Color.Gold
                    Button268.BackColor = Color.Transparent
                ElseIf data_row12("taa271") = 3 Then
                    cli270 = 3
                    Button270.BackColor = Color.Transparent
                    Button269.BackColor = Color.Transparent
                    Button268.BackColor = Color.Gold
                End If
                ' taa272 to taa282 for CheckBox42: TextBox164, TextBox165, TextBox163, TextBox162,
                ' Label100 and Label99, cli280 to cli278.
                If data_row12("taa272") = 1 Then
                    CheckBox42.Checked = True
                Else
                    CheckBox42.Checked = False
                End If
                TextBox164.Text = data_row12("taa273")
                TextBox165.Text = data_row12("taa274")
                TextBox163.Text = data_row12("taa275")
                TextBox162.Text = data_row12("taa276")
                Label100.Text = data_row12("taa277")
                Label99.Text = data_row12("taa278")
                If data_row12("taa279") = 1 Then
                    cli280 = 1
                    Button280.BackColor = Color.Gold
                Else
                    cli280 = 0
                    Button280.BackColor = Color.Transparent
                End If
                If data_row12("taa280") = 1 Then
                    cli279 = 1
                    Button279.BackColor = Color.Gold
                Else
                    cli279 = 0
                    Button279.BackColor = Color.Transparent
                End If
                If data_row12("taa281") = 1 Then
                    cli278 = 1
                    Button278.BackColor = Color.Gold
                Else
                    cli278 = 0
                    Button278.BackColor = Color.Transparent
                End If
                ' cli277 in taa282: Button277, Button276 or Button275 for 1, 2 or 3.
                If data_row12("taa282") = 1 Then
                    cli277 = 1
                    Button277.BackColor = Color.Gold
                    Button276.BackColor = Color.Transparent
                    Button275.BackColor = Color.Transparent
                ElseIf data_row12("taa282") = 2 Then
                    cli277 = 2
                    Button277.BackColor = Color.Transparent
                    Button276.BackColor = Color.Gold
                    Button275.BackColor = Color.Transparent
                ElseIf data_row12("taa282") = 3 Then
                    cli277 = 3
                    Button277.BackColor = Color.Transparent
                    Button276.BackColor = Color.Transparent
                    Button275.BackColor = Color.Gold
                End If
                ' taa283 to taa294, twelve columns again, because this block has a text column.
                ' CheckBox43 is the flag and TextBox105 the text. The save lists pass
                ' TextBox105.Text.Trim without Val, the one kind of free text inside an element
                ' block.
                If data_row12("taa283") = 1 Then
                    CheckBox43.Checked = True
                Else
                    CheckBox43.Checked = False
                End If
                ' TextBox105 gets the stored text; TextBox109, TextBox113, TextBox101 and
                ' TextBox97 follow as width, height, y and x.
                TextBox105.Text = data_row12("taa284")
                TextBox109.Text = data_row12("taa285")
                TextBox113.Text = data_row12("taa286")
                TextBox101.Text = data_row12("taa287")
                TextBox97.Text = data_row12("taa288")
                Label102.Text = data_row12("taa289")
                Label101.Text = data_row12("taa290")
                If data_row12("taa291") = 1 Then
                    cli287 = 1
                    Button287.BackColor = Color.Gold
                Else
                    cli287 = 0
                    Button287.BackColor = Color.Transparent
                End If
                If data_row12("taa292") = 1 Then
                    cli286 = 1
                    Button286.BackColor = Color.Gold
                Else
                    cli286 = 0
                    Button286.BackColor = Color.Transparent
                End If
                If data_row12("taa293") = 1 Then
                    cli285 = 1
                    Button285.BackColor = Color.Gold
                Else
                    cli285 = 0
                    Button285.BackColor = Color.Transparent
                End If
                ' cli284 in taa294 lights Button284, Button283 or Button282.
                If data_row12("taa294") = 1 Then
                    cli284 = 1
                    Button284.BackColor = Color.Gold
                    Button283.BackColor = Color.Transparent
                    Button282.BackColor = Color.Transparent
                ElseIf data_row12("taa294") = 2 Then
                    cli284 = 2
                    Button284.BackColor = Color.Transparent
                    Button283.BackColor = Color.Gold
                    Button282.BackColor = Color.Transparent
                ElseIf data_row12("taa294") = 3 Then
                    cli284 = 3
                    Button284.BackColor = Color.Transparent
                    Button283.BackColor = Color.Transparent
                    Button282.BackColor = Color.Gold
                End If
                ' taa295 to taa306 for CheckBox44, a text block: TextBox125 holds the text,
                ' TextBox129, TextBox133, TextBox121 and TextBox117 the positions, then Label104,
                ' Label103 and cli294 to cli292.
                If data_row12("taa295") = 1 Then
                    CheckBox44.Checked = True
                Else
                    CheckBox44.Checked = False
                End If
                TextBox125.Text = data_row12("taa296")
                TextBox129.Text = data_row12("taa297")
                TextBox133.Text = data_row12("taa298")
                TextBox121.Text = data_row12("taa299")
                TextBox117.Text = data_row12("taa300")
                Label104.Text = data_row12("taa301")
                Label103.Text = data_row12("taa302")
                If data_row12("taa303") = 1 Then
                    cli294 = 1
                    Button294.BackColor = Color.Gold
                Else
                    cli294 = 0
                    Button294.BackColor = Color.Transparent
                End If
                If data_row12("taa304") = 1 Then
                    cli293 = 1
                    Button293.BackColor = Color.Gold
                Else
                    cli293 = 0
                    Button293.BackColor = Color.Transparent
                End If
                If data_row12("taa305") = 1 Then
                    cli292 = 1
                    Button292.BackColor = Color.Gold
                Else
                    cli292 = 0
                    Button292.BackColor = Color.Transparent
                End If
                ' cli291 in taa306: 1, 2, 3 light Button291, Button290 and Button289.
                If data_row12("taa306") = 1 Then
                    cli291 = 1
                    Button291.BackColor = Color.Gold
                    Button290.BackColor = Color.Transparent
                    Button289.BackColor = Color.Transparent
                ElseIf data_row12("taa306") = 2 Then
                    cli291 = 2
                    Button291.BackColor = Color.Transparent
                    Button290.BackColor = Color.Gold
                    Button289.BackColor = Color.Transparent
                ElseIf data_row12("taa306") = 3 Then
                    cli291 = 3
                    Button291.BackColor = Color.Transparent
                    Button290.BackColor = Color.Transparent
                    Button289.BackColor = Color.Gold
                End If
                ' taa307 to taa318 for CheckBox45, the third text block: TextBox167 holds the
                ' text, TextBox168, TextBox169, TextBox166 and TextBox137 the positions, then
                ' Label106, Label105 and cli301 to cli299.
                If data_row12("taa307") = 1 Then
                    CheckBox45.Checked = True
                Else
                    CheckBox45.Checked = False
                End If
                TextBox167.Text = data_row12("taa308")
                TextBox168.Text = data_row12("taa309")
                TextBox169.Text = data_row12("taa310")
                TextBox166.Text = data_row12("taa311")
                TextBox137.Text = data_row12("taa312")
                Label106.Text = data_row12("taa313")
                Label105.Text = data_row12("taa314")
                If data_row12("taa315") = 1 Then
                    cli301 = 1
                    Button301.BackColor = Color.Gold
                Else
                    cli301 = 0
                    Button301.BackColor = Color.Transparent
                End If
                If data_row12("taa316") = 1 Then
                    cli300 = 1
                    Button300.BackColor = Color.Gold
                Else
                    cli300 = 0
                    Button300.BackColor = Color.Transparent
                End If
                If data_row12("taa317") = 1 Then
                    cli299 = 1
                    Button299.BackColor = Color.Gold
                Else
                    cli299 = 0
                    Button299.BackColor = Color.Transparent
                End If
                ' cli298 in taa318 lights Button298, Button297 or Button296.
                If data_row12("taa318") = 1 Then
                    cli298 = 1
                    Button298.BackColor = Color.Gold
                    Button297.BackColor = Color.Transparent
                    Button296.BackColor = Color.Transparent
                ElseIf data_row12("taa318") = 2 Then
                    cli298 = 2
                    Button298.BackColor = Color.Transparent
                    Button297.BackColor = Color.Gold
                    Button296.BackColor = Color.Transparent
                ElseIf data_row12("taa318") = 3 Then
                    cli298 = 3
                    Button298.BackColor = Color.Transparent
                    Button297.BackColor = Color.Transparent
                    Button296.BackColor = Color.Gold
                End If
                ' taa319 is a single value between element blocks. It is the Val(TextBox95) that
                ' the save lists place right after the chh45 block, so it comes back here as the
                ' stored number's text.
                TextBox95.Text = data_row12("taa319")
                ' taa320 to taa330 belong to CheckBox47: TextBox107, TextBox111, TextBox103,
                ' TextBox99, Label111, Label110, cli315 to cli313. The save lists then run chh47,
                ' chh50, chh49, the column order rather than the control numbers.
                If data_row12("taa320") = 1 Then
                    CheckBox47.Checked = True
                Else
                    CheckBox47.Checked = False
                End If
                TextBox107.Text = data_row12("taa321")
                TextBox111.Text = data_row12("taa322")
                TextBox103.Text = data_row12("taa323")
                TextBox99.Text = data_row12("taa324")
                Label111.Text = data_row12("taa325")
                Label110.Text = data_row12("taa326")
                If data_row12("taa327") = 1 Then
                    cli315 = 1
                    Button315.BackColor = Color.Gold
                Else
                    cli315 = 0
                    Button315.BackColor = Color.Transparent
                End If
                If data_row12("taa328") = 1 Then
                    cli314 = 1
                    Button314.BackColor = Color.Gold
                Else
                    cli314 = 0
                    Button314.BackColor = Color.Transparent
                End If
                If data_row12("taa329") = 1 Then
                    cli313 = 1
                    Button313.BackColor = Color.Gold
                Else
                    cli313 = 0
                    Button313.BackColor = Color.Transparent
                End If
                ' cli312 in taa330: Button312, Button311 or Button310.
                If data_row12("taa330") = 1 Then
                    cli312 = 1
                    Button312.BackColor = Color.Gold
                    Button311.BackColor = Color.Transparent
                    Button310.BackColor = Color.Transparent
                ElseIf data_row12("taa330") = 2 Then
                    cli312 = 2
                    Button312.BackColor = Color.Transparent
                    Button311.BackColor = Color.Gold
                    Button310.BackColor = Color.Transparent
                ElseIf data_row12("taa330") = 3 Then
                    cli312 = 3
                    Button312.BackColor = Color.Transparent
                    Button311.BackColor = Color.Transparent
                    Button310.BackColor = Color.Gold
                End If
                ' taa331 to taa341 belong to CheckBox50, stored before CheckBox49's block:
                ' TextBox178, TextBox179, TextBox177, TextBox176, Label117 and Label116, cli336 to
                ' cli334.
                If data_row12("taa331") = 1 Then
                    CheckBox50.Checked = True
                Else
                    CheckBox50.Checked = False
                End If
                TextBox178.Text = data_row12("taa332")
                TextBox179.Text = data_row12("taa333")
                TextBox177.Text = data_row12("taa334")
                TextBox176.Text = data_row12("taa335")
                Label117.Text = data_row12("taa336")
                Label116.Text = data_row12("taa337")
                If data_row12("taa338") = 1 Then
                    cli336 = 1
                    Button336.BackColor = Color.Gold
                Else
                    cli336 = 0
                    Button336.BackColor = Color.Transparent
                End If
                If data_row12("taa339") = 1 Then
                    cli335 = 1
                    Button335.BackColor = Color.Gold
                Else
                    cli335 = 0
                    Button335.BackColor = Color.Transparent
                End If
                If data_row12("taa340") = 1 Then
                    cli334 = 1
                    Button334.BackColor = Color.Gold
                Else
                    cli334 = 0
                    Button334.BackColor = Color.Transparent
                End If
                ' cli333 in taa341 lights Button333, Button332 or Button331.
                If data_row12("taa341") = 1 Then
                    cli333 = 1
                    Button333.BackColor = Color.Gold
                    Button332.BackColor = Color.Transparent
                    Button331.BackColor = Color.Transparent
                ElseIf data_row12("taa341") = 2 Then
                    cli333 = 2
                    Button333.BackColor = Color.Transparent
                    Button332.BackColor = Color.Gold
                    Button331.BackColor = Color.Transparent
                ElseIf data_row12("taa341") = 3 Then
                    cli333 = 3
                    Button333.BackColor = Color.Transparent
                    Button332.BackColor = Color.Transparent
                    Button331.BackColor = Color.Gold
                End If
                ' taa342 to taa352 for CheckBox49: TextBox174, TextBox175, TextBox135 and
                ' TextBox131 for the positions, Label115 and Label114, cli329 to cli327.
                If data_row12("taa342") = 1 Then
                    CheckBox49.Checked = True
                Else
                    CheckBox49.Checked = False
                End If
                TextBox174.Text = data_row12("taa343")
                TextBox175.Text = data_row12("taa344")
                TextBox135.Text = data_row12("taa345")
                TextBox131.Text = data_row12("taa346")
                Label115.Text = data_row12("taa347")
                Label114.Text = data_row12("taa348")
                If data_row12("taa349") = 1 Then
                    cli329 = 1
                    Button329.BackColor = Color.Gold
                Else
                    cli329 = 0
                    Button329.BackColor = Color.Transparent
                End If
                If data_row12("taa350") = 1 Then
                    cli328 = 1
                    Button328.BackColor = Color.Gold
                Else
                    cli328 = 0
                    Button328.BackColor = Color.Transparent
                End If
                If data_row12("taa351") = 1 Then
                    cli327 = 1
                    Button327.BackColor = Color.Gold
                Else
                    cli327 = 0
                    Button327.BackColor = Color.Transparent
                End If
                ' cli326 in taa352: 1 Button326, 2 Button325, 3 Button324.
                If data_row12("taa352") = 1 Then
                    cli326 = 1
                    Button326.BackColor = Color.Gold
                    Button325.BackColor = Color.Transparent
                    Button324.BackColor = Color.Transparent
                ElseIf data_row12("taa352") = 2 Then
                    cli326 = 2
                    Button326.BackColor = Color.Transparent
                    Button325.BackColor = Color.Gold
                    Button324.BackColor = Color.Transparent
                ElseIf data_row12("taa352") = 3 Then
                    cli326 = 3
                    Button326.BackColor = Color.Transparent
                    Button325.BackColor = Color.Transparent
                    Button324.BackColor = Color.Gold
                End If
                ' taa353 to taa361 start the second run of nine-column table-column blocks:
                ' CheckBox54, TextBox193 for width and TextBox192 for x, Label125, Label124,
                ' cli364 to cli362.
                If data_row12("taa353") = 1 Then
                    CheckBox54.Checked = True
                Else
                    CheckBox54.Checked = False
                End If
                TextBox193.Text = data_row12("taa354")
                TextBox192.Text = data_row12("taa355")
                Label125.Text = data_row12("taa356")
                Label124.Text = data_row12("taa357")
                If data_row12("taa358") = 1 Then
                    cli364 = 1
                    Button364.BackColor = Color.Gold
                Else
                    cli364 = 0
                    Button364.BackColor = Color.Transparent
                End If
                If data_row12("taa359") = 1 Then
                    cli363 = 1
                    Button363.BackColor = Color.Gold
                Else
                    cli363 = 0
                    Button363.BackColor = Color.Transparent
                End If
                If data_row12("taa360") = 1 Then
                    cli362 = 1
                    Button362.BackColor = Color.Gold
                Else
                    cli362 = 0
                    Button362.BackColor = Color.Transparent
                End If
                ' cli361 in taa361 lights Button361, Button360 or Button359.
                If data_row12("taa361") = 1 Then
                    cli361 = 1
                    Button361.BackColor = Color.Gold
                    Button360.BackColor = Color.Transparent
                    Button359.BackColor = Color.Transparent
                ElseIf data_row12("taa361") = 2 Then
                    cli361 = 2
                    Button361.BackColor = Color.Transparent
                    Button360.BackColor = Color.Gold
                    Button359.BackColor = Color.Transparent
                ElseIf data_row12("taa361") = 3 Then
                    cli361 = 3
                    Button361.BackColor = Color.Transparent
                    Button360.BackColor = Color.Transparent
                    Button359.BackColor = Color.Gold
                End If
                ' taa362 to taa370 for CheckBox55: TextBox195 and TextBox194, Label127 and
                ' Label126, cli371 to cli369.
                If data_row12("taa362") = 1 Then
                    CheckBox55.Checked = True
                Else
                    CheckBox55.Checked = False
                End If
                TextBox195.Text = data_row12("taa363")
                TextBox194.Text = data_row12("taa364")
                Label127.Text = data_row12("taa365")
                Label126.Text = data_row12("taa366")
                If data_row12("taa367") = 1 Then
                    cli371 = 1
                    Button371.BackColor = Color.Gold
                Else
                    cli371 = 0
                    Button371.BackColor = Color.Transparent
                End If
                If data_row12("taa368") = 1 Then
                    cli370 = 1
                    Button370.BackColor = Color.Gold
                Else
                    cli370 = 0
                    Button370.BackColor = Color.Transparent
                End If
                If data_row12("taa369") = 1 Then
                    cli369 = 1
                    Button369.BackColor = Color.Gold
                Else
                    cli369 = 0
                    Button369.BackColor = Color.Transparent
                End If
                ' cli368 in taa370: Button368, Button367 or Button366 for 1, 2 or 3.
                If data_row12("taa370") = 1 Then
                    cli368 = 1
                    Button368.BackColor = Color.Gold
                    Button367.BackColor = Color.Transparent
                    Button366.BackColor = Color.Transparent
                ElseIf data_row12("taa370") = 2 Then
                    cli368 = 2
                    Button368.BackColor = Color.Transparent
                    Button367.BackColor = Color.Gold
                    Button366.BackColor = Color.Transparent
                ElseIf data_row12("taa370") = 3 Then
                    cli368 = 3
                    Button368.BackColor = Color.Transparent
                    Button367.BackColor = Color.Transparent
                    Button366.BackColor = Color.Gold
                End If
                ' taa371 to taa379 for CheckBox56: TextBox197 and TextBox196, Label129 and
                ' Label128, cli378 to cli376.
                If data_row12("taa371") = 1 Then
                    CheckBox56.Checked = True
                Else
                    CheckBox56.Checked = False
                End If
                TextBox197.Text = data_row12("taa372")
                TextBox196.Text = data_row12("taa373")
                Label129.Text = data_row12("taa374")
                Label128.Text = data_row12("taa375")
                If data_row12("taa376") = 1 Then
                    cli378 = 1
                    Button378.BackColor = Color.Gold
                Else
                    cli378 = 0
                    Button378.BackColor = Color.Transparent
                End If
                If data_row12("taa377") = 1 Then
                    cli377 = 1
                    Button377.BackColor = Color.Gold
                Else
                    cli377 = 0
                    Button377.BackColor = Color.Transparent
                End If
                If data_row12("taa378") = 1 Then
                    cli376 = 1
                    Button376.BackColor = Color.Gold
                Else
                    cli376 = 0
                    Button376.BackColor = Color.Transparent
                End If
                ' cli375 in taa379 lights Button375, Button374 or Button373.
                If data_row12("taa379") = 1 Then
                    cli375 = 1
                    Button375.BackColor = Color.Gold
                    Button374.BackColor = Color.Transparent
                    Button373.BackColor = Color.Transparent
                ElseIf data_row12("taa379") = 2 Then
                    cli375 = 2
                    Button375.BackColor = Color.Transparent
                    Button374.BackColor = Color.Gold
                    Button373.BackColor = Color.Transparent
                ElseIf data_row12("taa379") = 3 Then
                    cli375 = 3
                    Button375.BackColor = Color.Transparent
                    Button374.BackColor = Color.Transparent
                    Button373.BackColor = Color.Gold
                End If
                ' taa380 to taa388 for CheckBox57: TextBox199 and TextBox198, Label131 and
                ' Label130, cli385 to cli383.
                If data_row12("taa380") = 1 Then
                    CheckBox57.Checked = True
                Else
                    CheckBox57.Checked = False
                End If
                TextBox199.Text = data_row12("taa381")
                TextBox198.Text = data_row12("taa382")
                Label131.Text = data_row12("taa383")
                Label130.Text = data_row12("taa384")
                If data_row12("taa385") = 1 Then
                    cli385 = 1
                    Button385.BackColor = Color.Gold
                Else
                    cli385 = 0
                    Button385.BackColor = Color.Transparent
                End If
                If data_row12("taa386") = 1 Then
                    cli384 = 1
                    Button384.BackColor = Color.Gold
                Else
                    cli384 = 0
                    Button384.BackColor = Color.Transparent
                End If
                If data_row12("taa387") = 1 Then
                    cli383 = 1
                    Button383.BackColor = Color.Gold
                Else
                    cli383 = 0
                    Button383.BackColor = Color.Transparent
                End If
                ' A stored 2 in taa388 sets cli382 = 2 with Button381 gold.
                If data_row12("taa388") = 1 Then
                    cli382 = 1
                    Button382.BackColor = Color.Gold
                    Button381.BackColor = Color.Transparent
                    Button380.BackColor = Color.Transparent
                ElseIf data_row12("taa388") = 2 Then
                    cli382 = 2
                    Button382.BackColor = Color.Transparent
                    Button381.BackColor = Color.Gold
                    Button380.BackColor = Color.Transparent
                ElseIf data_row12("taa388") = 3 Then
                    cli382 = 3
                    Button382.BackColor = Color.Transparent
                    Button381.BackColor = Color.Transparent
                    Button380.BackColor = Color.Gold
                End If
                ' taa389 to taa397 for CheckBox58: TextBox201 and TextBox200, Label133 and
                ' Label132, cli392 to cli390.
                If data_row12("taa389") = 1 Then
                    CheckBox58.Checked = True
                Else
                    CheckBox58.Checked = False
                End If
                TextBox201.Text = data_row12("taa390")
                TextBox200.Text = data_row12("taa391")
                Label133.Text = data_row12("taa392")
                Label132.Text = data_row12("taa393")
                If data_row12("taa394") = 1 Then
                    cli392 = 1
                    Button392.BackColor = Color.Gold
                Else
                    cli392 = 0
                    Button392.BackColor = Color.Transparent
                End If
                If data_row12("taa395") = 1 Then
                    cli391 = 1
                    Button391.BackColor = Color.Gold
                Else
                    cli391 = 0
                    Button391.BackColor = Color.Transparent
                End If
                If data_row12("taa396") = 1 Then
                    cli390 = 1
                    Button390.BackColor = Color.Gold
                Else
                    cli390 = 0
                    Button390.BackColor = Color.Transparent
                End If
                ' cli389 in taa397 lights Button389, Button388 or Button387.
                If data_row12("taa397") = 1 Then
                    cli389 = 1
                    Button389.BackColor = Color.Gold
                    Button388.BackColor = Color.Transparent
                    Button387.BackColor = Color.Transparent
                ElseIf data_row12("taa397") = 2 Then
                    cli389 = 2
                    Button389.BackColor = Color.Transparent
                    Button388.BackColor = Color.Gold
                    Button387.BackColor = Color.Transparent
                ElseIf data_row12("taa397") = 3 Then
                    cli389 = 3
                    Button389.BackColor = Color.Transparent
                    Button388.BackColor = Color.Transparent
                    Button387.BackColor = Color.Gold
                End If
                ' taa398 to taa406 for CheckBox59: TextBox203 and TextBox202, Label135 and
                ' Label134, cli399 to cli397.
                If data_row12("taa398") = 1 Then
                    CheckBox59.Checked = True
                Else
                    CheckBox59.Checked = False
                End If
                TextBox203.Text = data_row12("taa399")
                TextBox202.Text = data_row12("taa400")
                Label135.Text = data_row12("taa401")
                Label134.Text = data_row12("taa402")
                If data_row12("taa403") = 1 Then
                    cli399 = 1
                    Button399.BackColor = Color.Gold
                Else
                    cli399 = 0
                    Button399.BackColor = Color.Transparent
                End If
                If data_row12("taa404") = 1 Then
                    cli398 = 1
                    Button398.BackColor = Color.Gold
                Else
                    cli398 = 0
                    Button398.BackColor = Color.Transparent
                End If
                If data_row12("taa405") = 1 Then
                    cli397 = 1
                    Button397.BackColor = Color.Gold
                Else
                    cli397 = 0
                    Button397.BackColor = Color.Transparent
                End If
                ' cli396 in taa406: Button396, Button395 or Button394.
                If data_row12("taa406") = 1 Then
                    cli396 = 1
                    Button396.BackColor = Color.Gold
                    Button395.BackColor = Color.Transparent
                    Button394.BackColor = Color.Transparent
                ElseIf data_row12("taa406") = 2 Then
                    cli396 = 2
                    Button396.BackColor = Color.Transparent
                    Button395.BackColor = Color.Gold
                    Button394.BackColor = Color.Transparent
                ElseIf data_row12("taa406") = 3 Then
                    cli396 = 3
                    Button396.BackColor = Color.Transparent
                    Button395.BackColor = Color.Transparent
                    Button394.BackColor = Color.Gold
                End If
                ' taa407 to taa415 for CheckBox60, the last of this run: TextBox205 and
                ' TextBox204, Label137 and Label136, cli406 to cli404.
                If data_row12("taa407") = 1 Then
                    CheckBox60.Checked = True
                Else
                    CheckBox60.Checked = False
                End If
                TextBox205.Text = data_row12("taa408")
                TextBox204.Text = data_row12("taa409")
                Label137.Text = data_row12("taa410")
                Label136.Text = data_row12("taa411")
                If data_row12("taa412") = 1 Then
                    cli406 = 1
                    Button406.BackColor = Color.Gold
                Else
                    cli406 = 0
                    Button406.BackColor = Color.Transparent
                End If
                If data_row12("taa413") = 1 Then
                    cli405 = 1
                    Button405.BackColor = Color.Gold
                Else
                    cli405 = 0
                    Button405.BackColor = Color.Transparent
                End If
                If data_row12("taa414") = 1 Then
                    cli404 = 1
                    Button404.BackColor = Color.Gold
                Else
                    cli404 = 0
                    Button404.BackColor = Color.Transparent
                End If
                ' cli403 in taa415 lights Button403, Button402 or Button401.
                If data_row12("taa415") = 1 Then
                    cli403 = 1
                    Button403.BackColor = Color.Gold
                    Button402.BackColor = Color.Transparent
                    Button401.BackColor = Color.Transparent
                ElseIf data_row12("taa415") = 2 Then
                    cli403 = 2
                    Button403.BackColor = Color.Transparent
                    Button402.BackColor = Color.Gold
                    Button401.BackColor = Color.Transparent
                ElseIf data_row12("taa415") = 3 Then
                    cli403 = 3
                    Button403.BackColor = Color.Transparent
                    Button402.BackColor = Color.Transparent
                    Button401.BackColor = Color.Gold
                End If
                ' Label138 takes the text of taa416. The save lists pass Label138.Text right after
                ' the chh60 block, so the label itself is what stores the value.
                Label138.Text = data_row12("taa416")
                ' taa417 to taa427 for CheckBox61, full positions: TextBox208, TextBox209,
                ' TextBox207, TextBox206, Label141 and Label140, cli414 to cli412.
                If data_row12("taa417") = 1 Then
                    CheckBox61.Checked = True
                Else
                    CheckBox61.Checked = False
                End If
                TextBox208.Text = data_row12("taa418")
                TextBox209.Text = data_row12("taa419")
                TextBox207.Text = data_row12("taa420")
                TextBox206.Text = data_row12("taa421")
                Label141.Text = data_row12("taa422")
                Label140.Text = data_row12("taa423")
                If data_row12("taa424") = 1 Then
                    cli414 = 1
                    Button414.BackColor = Color.Gold
                Else
                    cli414 = 0
                    Button414.BackColor = Color.Transparent
                End If
                If data_row12("taa425") = 1 Then
                    cli413 = 1
                    Button413.BackColor = Color.Gold
                Else
                    cli413 = 0
                    Button413.BackColor = Color.Transparent
                End If
                If data_row12("taa426") = 1 Then
                    cli412 = 1
                    Button412.BackColor = Color.Gold
                Else
                    cli412 = 0
                    Button412.BackColor = Color.Transparent
                End If
                ' cli411 in taa427: Button411, Button410 or Button409 for 1, 2 or 3.
                If data_row12("taa427") = 1 Then
                    cli411 = 1
                    Button411.BackColor = Color.Gold
                    Button410.BackColor = Color.Transparent
                    Button409.BackColor = Color.Transparent
                ElseIf data_row12("taa427") = 2 Then
                    cli411 = 2
                    Button411.BackColor = Color.Transparent
                    Button410.BackColor = Color.Gold
                    Button409.BackColor = Color.Transparent
                ElseIf data_row12("taa427") = 3 Then
                    cli411 = 3
                    Button411.BackColor = Color.Transparent
                    Button410.BackColor = Color.Transparent
                    Button409.BackColor = Color.Gold
                End If
                ' taa428 to taa436 for CheckBox62, a nine-column table-column block: TextBox211
                ' and TextBox210, Label143 and Label142, cli421 to cli419.
                If data_row12("taa428") = 1 Then
                    CheckBox62.Checked = True
                Else
                    CheckBox62.Checked = False
                End If
                TextBox211.Text = data_row12("taa429")
                TextBox210.Text = data_row12("taa430")
                Label143.Text = data_row12("taa431")
                Label142.Text = data_row12("taa432")
                If data_row12("taa433") = 1 Then
                    cli421 = 1
                    Button421.BackColor = Color.Gold
                Else
                    cli421 = 0
                    Button421.BackColor = Color.Transparent
                End If
                If data_row12("taa434") = 1 Then
                    cli420 = 1
                    Button420.BackColor = Color.Gold
                Else
                    cli420 = 0
                    Button420.BackColor = Color.Transparent
                End If
                If data_row12("taa435") = 1 Then
                    cli419 = 1
                    Button419.BackColor = Color.Gold
                Else
                    cli419 = 0
                    Button419.BackColor = Color.Transparent
                End If
                ' cli418 in taa436 lights Button418, Button417 or Button416.
                If data_row12("taa436") = 1 Then
                    cli418 = 1
                    Button418.BackColor = Color.Gold
                    Button417.BackColor = Color.Transparent
                    Button416.BackColor = Color.Transparent
                ElseIf data_row12("taa436") = 2 Then
                    cli418 = 2
                    Button418.BackColor = Color.Transparent
                    Button417.BackColor = Color.Gold
                    Button416.BackColor = Color.Transparent
                ElseIf data_row12("taa436") = 3 Then
                    cli418 = 3
                    Button418.BackColor = Color.Transparent
                    Button417.BackColor = Color.Transparent
                    Button416.BackColor = Color.Gold
                End If
                ' taa437 to taa447 for CheckBox63, full positions again: TextBox214, TextBox215,
                ' TextBox213, TextBox212, Label146 and Label145, cli428 to cli426.
                If data_row12("taa437") = 1 Then
                    CheckBox63.Checked = True
                Else
                    CheckBox63.Checked = False
                End If
                TextBox214.Text = data_row12("taa438")
                TextBox215.Text = data_row12("taa439")
                TextBox213.Text = data_row12("taa440")
                TextBox212.Text = data_row12("taa441")
                Label146.Text = data_row12("taa442")
                Label145.Text = data_row12("taa443")
                If data_row12("taa444") = 1 Then
                    cli428 = 1
                    Button428.BackColor = Color.Gold
                Else
                    cli428 = 0
                    Button428.BackColor = Color.Transparent
                End If
                If data_row12("taa445") = 1 Then
                    cli427 = 1
                    Button427.BackColor = Color.Gold
                Else
                    cli427 = 0
                    Button427.BackColor = Color.Transparent
                End If
                If data_row12("taa446") = 1 Then
                    cli426 = 1
                    Button426.BackColor = Color.Gold
                Else
                    cli426 = 0
                    Button426.BackColor = Color.Transparent
                End If
                ' cli425 in taa447: Button425, Button424 or Button423.
                If data_row12("taa447") = 1 Then
                    cli425 = 1
                    Button425.BackColor = Color.Gold
                    Button424.BackColor = Color.Transparent
                    Button423.BackColor = Color.Transparent
                ElseIf data_row12("taa447") = 2 Then
                    cli425 = 2
                    Button425.BackColor = Color.Transparent
                    Button424.BackColor = Color.Gold
                    Button423.BackColor = Color.Transparent
                ElseIf data_row12("taa447") = 3 Then
                    cli425 = 3
                    Button425.BackColor = Color.Transparent
                    Button424.BackColor = Color.Transparent
                    Button423.BackColor = Color.Gold
                End If
                ' taa448 to taa458 belong to CheckBox65, stored before CheckBox64. The positions
                ' are TextBox223, TextBox224, TextBox221 and TextBox216, the font labels Label150
                ' and Label109; the save lists likewise pass chh65 before chh64.
                If data_row12("taa448") = 1 Then
                    CheckBox65.Checked = True
                Else
                    CheckBox65.Checked = False
                End If
                TextBox223.Text = data_row12("taa449")
                TextBox224.Text = data_row12("taa450")
                TextBox221.Text = data_row12("taa451")
                TextBox216.Text = data_row12("taa452")
                Label150.Text = data_row12("taa453")
                Label109.Text = data_row12("taa454")
                If data_row12("taa455") = 1 Then
                    cli442 = 1
                    Button442.BackColor = Color.Gold
                Else
                    cli442 = 0
                    Button442.BackColor = Color.Transparent
                End If
                If data_row12("taa456") = 1 Then
                    cli441 = 1
                    Button441.BackColor = Color.Gold
                Else
                    cli441 = 0
                    Button441.BackColor = Color.Transparent
                End If
                If data_row12("taa457") = 1 Then
                    cli440 = 1
                    Button440.BackColor = Color.Gold
                Else
                    cli440 = 0
                    Button440.BackColor = Color.Transparent
                End If
                ' cli439 in taa458 lights Button439, Button438 or Button437.
                If data_row12("taa458") = 1 Then
                    cli439 = 1
                    Button439.BackColor = Color.Gold
                    Button438.BackColor = Color.Transparent
                    Button437.BackColor = Color.Transparent
                ElseIf data_row12("taa458") = 2 Then
                    cli439 = 2
                    Button439.BackColor = Color.Transparent
                    Button438.BackColor = Color.Gold
                    Button437.BackColor = Color.Transparent
                ElseIf data_row12("taa458") = 3 Then
                    cli439 = 3
                    Button439.BackColor = Color.Transparent
                    Button438.BackColor = Color.Transparent
                    Button437.BackColor = Color.Gold
                End If
                ' taa459 to taa467 for CheckBox64, a table-column block: TextBox219 and
                ' TextBox217, Label149 and Label148, cli435 to cli433.
                If data_row12("taa459") = 1 Then
                    CheckBox64.Checked = True
                Else
                    CheckBox64.Checked = False
                End If
                TextBox219.Text = data_row12("taa460")
                TextBox217.Text = data_row12("taa461")
                Label149.Text = data_row12("taa462")
                Label148.Text = data_row12("taa463")
                If data_row12("taa464") = 1 Then
                    cli435 = 1
                    Button435.BackColor = Color.Gold
                Else
                    cli435 = 0
                    Button435.BackColor = Color.Transparent
                End If
                If data_row12("taa465") = 1 Then
                    cli434 = 1
                    Button434.BackColor = Color.Gold
                Else
                    cli434 = 0
                    Button434.BackColor = Color.Transparent
                End If
                If data_row12("taa466") = 1 Then
                    cli433 = 1
                    Button433.BackColor = Color.Gold
                Else
                    cli433 = 0
                    Button433.BackColor = Color.Transparent
                End If
                ' cli432 in taa467: 1, 2, 3 light Button432, Button431 and Button430.
                If data_row12("taa467") = 1 Then
                    cli432 = 1
                    Button432.BackColor = Color.Gold
                    Button431.BackColor = Color.Transparent
                    Button430.BackColor = Color.Transparent
                ElseIf data_row12("taa467") = 2 Then
                    cli432 = 2
                    Button432.BackColor = Color.Transparent
                    Button431.BackColor = Color.Gold
                    Button430.BackColor = Color.Transparent
                ElseIf data_row12("taa467") = 3 Then
                    cli432 = 3
                    Button432.BackColor = Color.Transparent
                    Button431.BackColor = Color.Transparent
                    Button430.BackColor = Color.Gold
                End If
                ' taa468 to taa478 for CheckBox66: TextBox222, TextBox225, TextBox220, TextBox218,
                ' Label152 and Label151, cli449 to cli447.
                If data_row12("taa468") = 1 Then
                    CheckBox66.Checked = True
                Else
                    CheckBox66.Checked = False
                End If
                TextBox222.Text = data_row12("taa469")
                TextBox225.Text = data_row12("taa470")
                TextBox220.Text = data_row12("taa471")
                TextBox218.Text = data_row12("taa472")
                Label152.Text = data_row12("taa473")
                Label151.Text = data_row12("taa474")
                If data_row12("taa475") = 1 Then
                    cli449 = 1
                    Button449.BackColor = Color.Gold
                Else
                    cli449 = 0
                    Button449.BackColor = Color.Transparent
                End If
                If data_row12("taa476") = 1 Then
                    cli448 = 1
                    Button448.BackColor = Color.Gold
                Else
                    cli448 = 0
                    Button448.BackColor = Color.Transparent
                End If
                If data_row12("taa477") = 1 Then
                    cli447 = 1
                    Button447.BackColor = Color.Gold
                Else
                    cli447 = 0
                    Button447.BackColor = Color.Transparent
                End If
                ' cli446 in taa478 lights Button446, Button445 or Button444.
                If data_row12("taa478") = 1 Then
                    cli446 = 1
                    Button446.BackColor = Color.Gold
                    Button445.BackColor = Color.Transparent
                    Button444.BackColor = Color.Transparent
                ElseIf data_row12("taa478") = 2 Then
                    cli446 = 2
                    Button446.BackColor = Color.Transparent
                    Button445.BackColor = Color.Gold
                    Button444.BackColor = Color.Transparent
                ElseIf data_row12("taa478") = 3 Then
                    cli446 = 3
                    Button446.BackColor = Color.Transparent
                    Button445.BackColor = Color.Transparent
                    Button444.BackColor = Color.Gold
                End If
                ' ComboBox5 takes the taa479 text; the save lists return it as ComboBox5.Text.Trim
                ' right after the chh66 block.
                ComboBox5.Text = data_row12("taa479")
                ' taa480 to taa490 for CheckBox67: TextBox228, TextBox229, TextBox227, TextBox226,
                ' Label170, Label169, cli453 to cli451. From this block on, the alignment field no
                ' longer follows the style fields' numbering.
                If data_row12("taa480") = 1 Then
                    CheckBox67.Checked = True
                Else
                    CheckBox67.Checked = False
                End If
                TextBox228.Text = data_row12("taa481")
                TextBox229.Text = data_row12("taa482")
                TextBox227.Text = data_row12("taa483")
                TextBox226.Text = data_row12("taa484")
                Label170.Text = data_row12("taa485")
                Label169.Text = data_row12("taa486")
                If data_row12("taa487") = 1 Then
                    cli453 = 1
                    Button453.BackColor = Color.Gold
                Else
                    cli453 = 0
                    Button453.BackColor = Color.Transparent
                End If
                If data_row12("taa488") = 1 Then
                    cli452 = 1
                    Button452.BackColor = Color.Gold
                Else
                    cli452 = 0
                    Button452.BackColor = Color.Transparent
                End If
                If data_row12("taa489") = 1 Then
                    cli451 = 1
                    Button451.BackColor = Color.Gold
                Else
                    cli451 = 0
                    Button451.BackColor = Color.Transparent
                End If
                ' cli456 in taa490 lights Button456 for 1, Button457 for 2 and Button455 for 3, so
                ' the middle choice is the higher-numbered button here.
                If data_row12("taa490") = 1 Then
                    cli456 = 1
                    Button456.BackColor = Color.Gold
                    Button457.BackColor = Color.Transparent
                    Button455.BackColor = Color.Transparent
                ElseIf data_row12("taa490") = 2 Then
                    cli456 = 2
                    Button456.BackColor = Color.Transparent
                    Button457.BackColor = Color.Gold
                    Button455.BackColor = Color.Transparent
                ElseIf data_row12("taa490") = 3 Then
                    cli456 = 3
                    Button456.BackColor = Color.Transparent
                    Button457.BackColor = Color.Transparent
                    Button455.BackColor = Color.Gold
                End If
                ' taa491 to taa501 for CheckBox68: TextBox232, TextBox233, TextBox231, TextBox230,
                ' Label172 and Label171, cli460 to cli458.
                If data_row12("taa491") = 1 Then
                    CheckBox68.Checked = True
                Else
                    CheckBox68.Checked = False
                End If
                TextBox232.Text = data_row12("taa492")
                TextBox233.Text = data_row12("taa493")
                TextBox231.Text = data_row12("taa494")
                TextBox230.Text = data_row12("taa495")
                Label172.Text = data_row12("taa496")
                Label171.Text = data_row12("taa497")
                If data_row12("taa498") = 1 Then
                    cli460 = 1
                    Button460.BackColor = Color.Gold
                Else
                    cli460 = 0
                    Button460.BackColor = Color.Transparent
                End If
                If data_row12("taa499") = 1 Then
                    cli459 = 1
                    Button459.BackColor = Color.Gold
                Else
                    cli459 = 0
                    Button459.BackColor = Color.Transparent
                End If
                If data_row12("taa500") = 1 Then
                    cli458 = 1
                    Button458.BackColor = Color.Gold
                Else
                    cli458 = 0
                    Button458.BackColor = Color.Transparent
                End If
                ' cli463 in taa501: Button463, Button464 or Button462 for 1, 2 or 3.
                If data_row12("taa501") = 1 Then
                    cli463 = 1
                    Button463.BackColor = Color.Gold
                    Button464.BackColor = Color.Transparent
                    Button462.BackColor = Color.Transparent
                ElseIf data_row12("taa501") = 2 Then
                    cli463 = 2
                    Button463.BackColor = Color.Transparent
                    Button464.BackColor = Color.Gold
                    Button462.BackColor = Color.Transparent
                ElseIf data_row12("taa501") = 3 Then
                    cli463 = 3
                    Button463.BackColor = Color.Transparent
                    Button464.BackColor = Color.Transparent
                    Button462.BackColor = Color.Gold
                End If
                ' taa502 to taa512 for CheckBox69: TextBox236, TextBox237, TextBox235, TextBox234,
                ' Label174 and Label173, cli467 to cli465.
                If data_row12("taa502") = 1 Then
                    CheckBox69.Checked = True
                Else
                    CheckBox69.Checked = False
                End If
                TextBox236.Text = data_row12("taa503")
                TextBox237.Text = data_row12("taa504")
                TextBox235.Text = data_row12("taa505")
                TextBox234.Text = data_row12("taa506")
                Label174.Text = data_row12("taa507")
                Label173.Text = data_row12("taa508")
                If data_row12("taa509") = 1 Then
                    cli467 = 1
                    Button467.BackColor = Color.Gold
                Else
                    cli467 = 0
                    Button467.BackColor = Color.Transparent
                End If
                If data_row12("taa510") = 1 Then
                    cli466 = 1
                    Button466.BackColor = Color.Gold
                Else
                    cli466 = 0
                    Button466.BackColor = Color.Transparent
                End If
                If data_row12("taa511") = 1 Then
                    cli465 = 1
                    Button465.BackColor = Color.Gold
                Else
                    cli465 = 0
                    Button465.BackColor = Color.Transparent
                End If
                ' cli470 in taa512 lights Button470, Button471 or Button469.
                If data_row12("taa512") = 1 Then
                    cli470 = 1
                    Button470.BackColor = Color.Gold
                    Button471.BackColor = Color.Transparent
                    Button469.BackColor = Color.Transparent
                ElseIf data_row12("taa512") = 2 Then
                    cli470 = 2
                    Button470.BackColor = Color.Transparent
                    Button471.BackColor = Color.Gold
                    Button469.BackColor = Color.Transparent
                ElseIf data_row12("taa512") = 3 Then
                    cli470 = 3
                    Button470.BackColor = Color.Transparent
                    Button471.BackColor = Color.Transparent
                    Button469.BackColor = Color.Gold
                End If
                ' taa513 to taa523 for CheckBox70: TextBox240, TextBox241, TextBox239, TextBox238,
                ' Label176 and Label175, cli474 to cli472.
                If data_row12("taa513") = 1 Then
                    CheckBox70.Checked = True
                Else
                    CheckBox70.Checked = False
                End If
                TextBox240.Text = data_row12("taa514")
                TextBox241.Text = data_row12("taa515")
                TextBox239.Text = data_row12("taa516")
                TextBox238.Text = data_row12("taa517")
                Label176.Text = data_row12("taa518")
                Label175.Text = data_row12("taa519")
                If data_row12("taa520") = 1 Then
                    cli474 = 1
                    Button474.BackColor = Color.Gold
                Else
                    cli474 = 0
                    Button474.BackColor = Color.Transparent
                End If
                If data_row12("taa521") = 1 Then
                    cli473 = 1
                    Button473.BackColor = Color.Gold
                Else
                    cli473 = 0
                    Button473.BackColor = Color.Transparent
                End If
                If data_row12("taa522") = 1 Then
                    cli472 = 1
                    Button472.BackColor = Color.Gold
                Else
                    cli472 = 0
                    Button472.BackColor = Color.Transparent
                End If
                ' cli477 in taa523: Button477, Button478 or Button476.
                If data_row12("taa523") = 1 Then
                    cli477 = 1
                    Button477.BackColor = Color.Gold
                    Button478.BackColor = Color.Transparent
                    Button476.BackColor = Color.Transparent
                ElseIf data_row12("taa523") = 2 Then
                    cli477 = 2
                    Button477.BackColor = Color.Transparent
                    Button478.BackColor = Color.Gold
                    Button476.BackColor = Color.Transparent
                ElseIf data_row12("taa523") = 3 Then
                    cli477 = 3
                    Button477.BackColor = Color.Transparent
                    Button478.BackColor = Color.Transparent
                    Button476.BackColor = Color.Gold
                End If
                ' taa524 to taa534 for CheckBox71: TextBox244, TextBox245, TextBox243, TextBox242,
                ' Label178 and Label177, cli481 to cli479.
                If data_row12("taa524") = 1 Then
                    CheckBox71.Checked = True
                Else
                    CheckBox71.Checked = False
                End If
                TextBox244.Text = data_row12("taa525")
                TextBox245.Text = data_row12("taa526")
                TextBox243.Text = data_row12("taa527")
                TextBox242.Text = data_row12("taa528")
                Label178.Text = data_row12("taa529")
                Label177.Text = data_row12("taa530")
                If data_row12("taa531") = 1 Then
                    cli481 = 1
                    Button481.BackColor = Color.Gold
                Else
                    cli481 = 0
                    Button481.BackColor = Color.Transparent
                End If
                If data_row12("taa532") = 1 Then
                    cli480 = 1
                    Button480.BackColor = Color.Gold
                Else
                    cli480 = 0
                    Button480.BackColor = Color.Transparent
                End If
                If data_row12("taa533") = 1 Then
                    cli479 = 1
                    Button479.BackColor = Color.Gold
                Else
                    cli479 = 0
                    Button479.BackColor = Color.Transparent
                End If
                ' cli484 in taa534 lights Button484, Button485 or Button483.
                If data_row12("taa534") = 1 Then
                    cli484 = 1
                    Button484.BackColor = Color.Gold
                    Button485.BackColor = Color.Transparent
                    Button483.BackColor = Color.Transparent
                ElseIf data_row12("taa534") = 2 Then
                    cli484 = 2
                    Button484.BackColor = Color.Transparent
                    Button485.BackColor = Color.Gold
                    Button483.BackColor = Color.Transparent
                ElseIf data_row12("taa534") = 3 Then
                    cli484 = 3
                    Button484.BackColor = Color.Transparent
                    Button485.BackColor = Color.Transparent
                    Button483.BackColor = Color.Gold
                End If
                ' taa535 to taa545 belong to CheckBox75. Its block, and those of CheckBox74, 73
                ' and 72 after it, come in falling order, which the save lists mirror with chh75
                ' to chh72. Controls are TextBox260, TextBox261, TextBox259, TextBox258, Label186,
                ' Label185 and cli509 to cli507.
                If data_row12("taa535") = 1 Then
                    CheckBox75.Checked = True
                Else
                    CheckBox75.Checked = False
                End If
                TextBox260.Text = data_row12("taa536")
                TextBox261.Text = data_row12("taa537")
                TextBox259.Text = data_row12("taa538")
                TextBox258.Text = data_row12("taa539")
                Label186.Text = data_row12("taa540")
                Label185.Text = data_row12("taa541")
                If data_row12("taa542") = 1 Then
                    cli509 = 1
                    Button509.BackColor = Color.Gold
                Else
                    cli509 = 0
                    Button509.BackColor = Color.Transparent
                End If
                If data_row12("taa543") = 1 Then
                    cli508 = 1
                    Button508.BackColor = Color.Gold
                Else
                    cli508 = 0
                    Button508.BackColor = Color.Transparent
                End If
                If data_row12("taa544") = 1 Then
                    cli507 = 1
                    Button507.BackColor = Color.Gold
                Else
                    cli507 = 0
                    Button507.BackColor = Color.Transparent
                End If
                ' cli512 in taa545: Button512, Button513 or Button511 for 1, 2 or 3.
                If data_row12("taa545") = 1 Then
                    cli512 = 1
                    Button512.BackColor = Color.Gold
                    Button513.BackColor = Color.Transparent
                    Button511.BackColor = Color.Transparent
                ElseIf data_row12("taa545") = 2 Then
                    cli512 = 2
                    Button512.BackColor = Color.Transparent
                    Button513.BackColor = Color.Gold
                    Button511.BackColor = Color.Transparent
                ElseIf data_row12("taa545") = 3 Then
                    cli512 = 3
                    Button512.BackColor = Color.Transparent
                    Button513.BackColor = Color.Transparent
                    Button511.BackColor = Color.Gold
                End If
                ' taa546 to taa556 for CheckBox74: TextBox256, TextBox257, TextBox255, TextBox254,
                ' Label184 and Label183, cli502 to cli500.
                If data_row12("taa546") = 1 Then
                    CheckBox74.Checked = True
                Else
                    CheckBox74.Checked = False
                End If
                TextBox256.Text = data_row12("taa547")
                TextBox257.Text = data_row12("taa548")
                TextBox255.Text = data_row12("taa549")
                TextBox254.Text = data_row12("taa550")
                Label184.Text = data_row12("taa551")
                Label183.Text = data_row12("taa552")
                If data_row12("taa553") = 1 Then
                    cli502 = 1
                    Button502.BackColor = Color.Gold
                Else
                    cli502 = 0
                    Button502.BackColor = Color.Transparent
                End If
                If data_row12("taa554") = 1 Then
                    cli501 = 1
                    Button501.BackColor = Color.Gold
                Else
                    cli501 = 0
                    Button501.BackColor = Color.Transparent
                End If
                If data_row12("taa555") = 1 Then
                    cli500 = 1
                    Button500.BackColor = Color.Gold
                Else
                    cli500 = 0
                    Button500.BackColor = Color.Transparent
                End If
                ' cli505 in taa556 lights Button505, Button506 or Button504.
                If data_row12("taa556") = 1 Then
                    cli505 = 1
                    Button505.BackColor = Color.Gold
                    Button506.BackColor = Color.Transparent
                    Button504.BackColor = Color.Transparent
                ElseIf data_row12("taa556") = 2 Then
                    cli505 = 2
                    Button505.BackColor = Color.Transparent
                    Button506.BackColor = Color.Gold
                    Button504.BackColor = Color.Transparent
                ElseIf data_row12("taa556") = 3 Then
                    cli505 = 3
                    Button505.BackColor = Color.Transparent
                    Button506.BackColor = Color.Transparent
                    Button504.BackColor = Color.Gold
                End If
                ' taa557 to taa567 for CheckBox73: TextBox252, TextBox253, TextBox251, TextBox250,
                ' Label182 and Label181, cli495 to cli493.
                If data_row12("taa557") = 1 Then
                    CheckBox73.Checked = True
                Else
                    CheckBox73.Checked = False
                End If
                TextBox252.Text = data_row12("taa558")
                TextBox253.Text = data_row12("taa559")
                TextBox251.Text = data_row12("taa560")
                TextBox250.Text = data_row12("taa561")
                Label182.Text = data_row12("taa562")
                Label181.Text = data_row12("taa563")
                If data_row12("taa564") = 1 Then
                    cli495 = 1
                    Button495.BackColor = Color.Gold
                Else
                    cli495 = 0
                    Button495.BackColor = Color.Transparent
                End If
                If data_row12("taa565") = 1 Then
                    cli494 = 1
                    Button494.BackColor = Color.Gold
                Else
                    cli494 = 0
                    Button494.BackColor = Color.Transparent
                End If
                If data_row12("taa566") = 1 Then
                    cli493 = 1
                    Button493.BackColor = Color.Gold
                Else
                    cli493 = 0
                    Button493.BackColor = Color.Transparent
                End If
                ' cli498 in taa567: Button498, Button499 or Button497.
                If data_row12("taa567") = 1 Then
                    cli498 = 1
                    Button498.BackColor = Color.Gold
                    Button499.BackColor = Color.Transparent
                    Button497.BackColor = Color.Transparent
                ElseIf data_row12("taa567") = 2 Then
                    cli498 = 2
                    Button498.BackColor = Color.Transparent
                    Button499.BackColor = Color.Gold
                    Button497.BackColor = Color.Transparent
                ElseIf data_row12("taa567") = 3 Then
                    cli498 = 3
                    Button498.BackColor = Color.Transparent
                    Button499.BackColor = Color.Transparent
                    Button497.BackColor = Color.Gold
                End If
                ' taa568 to taa578 for CheckBox72: TextBox248, TextBox249, TextBox247, TextBox246,
                ' Label180 and Label179, cli488 to cli486.
                If data_row12("taa568") = 1 Then
                    CheckBox72.Checked = True
                Else
                    CheckBox72.Checked = False
                End If
                TextBox248.Text = data_row12("taa569")
                TextBox249.Text = data_row12("taa570")
                TextBox247.Text = data_row12("taa571")
                TextBox246.Text = data_row12("taa572")
                Label180.Text = data_row12("taa573")
                Label179.Text = data_row12("taa574")
                If data_row12("taa575") = 1 Then
                    cli488 = 1
                    Button488.BackColor = Color.Gold
                Else
                    cli488 = 0
                    Button488.BackColor = Color.Transparent
                End If
                If data_row12("taa576") = 1 Then
                    cli487 = 1
                    Button487.BackColor = Color.Gold
                Else
                    cli487 = 0
                    Button487.BackColor = Color.Transparent
                End If
                If data_row12("taa577") = 1 Then
                    cli486 = 1
                    Button486.BackColor = Color.Gold
                Else
                    cli486 = 0
                    Button486.BackColor = Color.Transparent
                End If
                ' cli491 in taa578 lights Button491, Button492 or Button490.
                If data_row12("taa578") = 1 Then
                    cli491 = 1
                    Button491.BackColor = Color.Gold
                    Button492.BackColor = Color.Transparent
                    Button490.BackColor = Color.Transparent
                ElseIf data_row12("taa578") = 2 Then
                    cli491 = 2
                    Button491.BackColor = Color.Transparent
                    Button492.BackColor = Color.Gold
                    Button490.BackColor = Color.Transparent
                ElseIf data_row12("taa578") = 3 Then
                    cli491 = 3
                    Button491.BackColor = Color.Transparent
                    Button492.BackColor = Color.Transparent
                    Button490.BackColor = Color.Gold
                End If
                ' taa579 to taa589 for CheckBox80. It opens a second falling run, CheckBox80 down
                ' to CheckBox76, matched by chh80 to chh76 in the save lists. Controls are
                ' TextBox280, TextBox281, TextBox279, TextBox278, Label197, Label196 and cli544 to
                ' cli542.
                If data_row12("taa579") = 1 Then
                    CheckBox80.Checked = True
                Else
                    CheckBox80.Checked = False
                End If
                TextBox280.Text = data_row12("taa580")
                TextBox281.Text = data_row12("taa581")
                TextBox279.Text = data_row12("taa582")
                TextBox278.Text = data_row12("taa583")
                Label197.Text = data_row12("taa584")
                Label196.Text = data_row12("taa585")
                If data_row12("taa586") = 1 Then
                    cli544 = 1
                    Button544.BackColor = Color.Gold
                Else
                    cli544 = 0
                    Button544.BackColor = Color.Transparent
                End If
                If data_row12("taa587") = 1 Then
                    cli543 = 1
                    Button543.BackColor = Color.Gold
                Else
                    cli543 = 0
                    Button543.BackColor = Color.Transparent
                End If
                If data_row12("taa588") = 1 Then
                    cli542 = 1
                    Button542.BackColor = Color.Gold
                Else
                    cli542 = 0
                    Button542.BackColor = Color.Transparent
                End If
                ' cli547 in taa589: Button547, Button548 or Button546.
                If data_row12("taa589") = 1 Then
                    cli547 = 1
                    Button547.BackColor = Color.Gold
                    Button548.BackColor = Color.Transparent
                    Button546.BackColor = Color.Transparent
                ElseIf data_row12("taa589") = 2 Then
                    cli547 = 2
                    Button547.BackColor = Color.Transparent
                    Button548.BackColor = Color.Gold
                    Button546.BackColor = Color.Transparent
                ElseIf data_row12("taa589") = 3 Then
                    cli547 = 3
                    Button547.BackColor = Color.Transparent
                    Button548.BackColor = Color.Transparent
                    Button546.BackColor = Color.Gold
                End If
                ' taa590 to taa600 for CheckBox79: TextBox276, TextBox277, TextBox275, TextBox274,
                ' Label195 and Label194, cli537 to cli535.
                If data_row12("taa590") = 1 Then
                    CheckBox79.Checked = True
                Else
                    CheckBox79.Checked = False
                End If
                TextBox276.Text = data_row12("taa591")
                TextBox277.Text = data_row12("taa592")
                TextBox275.Text = data_row12("taa593")
                TextBox274.Text = data_row12("taa594")
                Label195.Text = data_row12("taa595")
                Label194.Text = data_row12("taa596")
                If data_row12("taa597") = 1 Then
                    cli537 = 1
                    Button537.BackColor = Color.Gold
                Else
                    cli537 = 0
                    Button537.BackColor = Color.Transparent
                End If
                If data_row12("taa598") = 1 Then
                    cli536 = 1
                    Button536.BackColor = Color.Gold
                Else
                    cli536 = 0
                    Button536.BackColor = Color.Transparent
                End If
                If data_row12("taa599") = 1 Then
                    cli535 = 1
                    Button535.BackColor = Color.Gold
                Else
                    cli535 = 0
                    Button535.BackColor = Color.Transparent
                End If
                ' cli540 in taa600 lights Button540, Button541 or Button539.
                If data_row12("taa600") = 1 Then
                    cli540 = 1
                    Button540.BackColor = Color.Gold
                    Button541.BackColor = Color.Transparent
                    Button539.BackColor = Color.Transparent
                ElseIf data_row12("taa600") = 2 Then
                    cli540 = 2
                    Button540.BackColor = Color.Transparent
                    Button541.BackColor = Color.Gold
                    Button539.BackColor = Color.Transparent
                ElseIf data_row12("taa600") = 3 Then
                    cli540 = 3
                    Button540.BackColor = Color.Transparent
                    Button541.BackColor = Color.Transparent
                    Button539.BackColor = Color.Gold
                End If
                ' taa601 to taa611 for CheckBox78: TextBox272, TextBox273, TextBox271, TextBox270,
                ' Label193 and Label192, cli530 to cli528.
                If data_row12("taa601") = 1 Then
                    CheckBox78.Checked = True
                Else
                    CheckBox78.Checked = False
                End If
                TextBox272.Text = data_row12("taa602")
                TextBox273.Text = data_row12("taa603")
                TextBox271.Text = data_row12("taa604")
                TextBox270.Text = data_row12("taa605")
                Label193.Text = data_row12("taa606")
                Label192.Text = data_row12("taa607")
                If data_row12("taa608") = 1 Then
                    cli530 = 1
                    Button530.BackColor = Color.Gold
                Else
                    cli530 = 0
                    Button530.BackColor = Color.Transparent
                End If
                If data_row12("taa609") = 1 Then
                    cli529 = 1
                    Button529.BackColor = Color.Gold
                Else
                    cli529 = 0
                    Button529.BackColor = Color.Transparent
                End If
                If data_row12("taa610") = 1 Then
                    cli528 = 1
                    Button528.BackColor = Color.Gold
                Else
                    cli528 = 0
                    Button528.BackColor = Color.Transparent
                End If
                ' cli533 in taa611: Button533, Button534 or Button532 for 1, 2 or 3.
                If data_row12("taa611") = 1 Then
                    cli533 = 1
                    Button533.BackColor = Color.Gold
                    Button534.BackColor = Color.Transparent
                    Button532.BackColor = Color.Transparent
                ElseIf data_row12("taa611") = 2 Then
                    cli533 = 2
                    Button533.BackColor = Color.Transparent
                    Button534.BackColor = Color.Gold
                    Button532.BackColor = Color.Transparent
                ElseIf data_row12("taa611") = 3 Then
                    cli533 = 3
                    Button533.BackColor = Color.Transparent
                    Button534.BackColor = Color.Transparent
                    Button532.BackColor = Color.Gold
                End If
                ' taa612 to taa622 for CheckBox77: TextBox268, TextBox269, TextBox267, TextBox266,
                ' Label191 and Label190, cli523 to cli521.
                If data_row12("taa612") = 1 Then
                    CheckBox77.Checked = True
                Else
                    CheckBox77.Checked = False
                End If
                TextBox268.Text = data_row12("taa613")
                TextBox269.Text = data_row12("taa614")
                TextBox267.Text = data_row12("taa615")
                TextBox266.Text = data_row12("taa616")
                Label191.Text = data_row12("taa617")
                Label190.Text = data_row12("taa618")
                If data_row12("taa619") = 1 Then
                    cli523 = 1
                    Button523.BackColor = Color.Gold
                Else
                    cli523 = 0
                    Button523.BackColor = Color.Transparent
                End If
                If data_row12("taa620") = 1 Then
                    cli522 = 1
                    Button522.BackColor = Color.Gold
                Else
                    cli522 = 0
                    Button522.BackColor = Color.Transparent
                End If
                If data_row12("taa621") = 1 Then
                    cli521 = 1
                    Button521.BackColor = Color.Gold
                Else
                    cli521 = 0
                    Button521.BackColor = Color.Transparent
                End If
                ' cli526 in taa622 lights Button526, Button527 or Button525.
                If data_row12("taa622") = 1 Then
                    cli526 = 1
                    Button526.BackColor = Color.Gold
                    Button527.BackColor = Color.Transparent
                    Button525.BackColor = Color.Transparent
                ElseIf data_row12("taa622") = 2 Then
                    cli526 = 2
                    Button526.BackColor = Color.Transparent
                    Button527.BackColor = Color.Gold
                    Button525.BackColor = Color.Transparent
                ElseIf data_row12("taa622") = 3 Then
                    cli526 = 3
                    Button526.BackColor = Color.Transparent
                    Button527.BackColor = Color.Transparent
                    Button525.BackColor = Color.Gold
                End If
                ' taa623 to taa633 for CheckBox76: TextBox264, TextBox265, TextBox263, TextBox262,
                ' Label189 and Label188, cli516 to cli514.
                If data_row12("taa623") = 1 Then
                    CheckBox76.Checked = True
                Else
                    CheckBox76.Checked = False
                End If
                TextBox264.Text = data_row12("taa624")
                TextBox265.Text = data_row12("taa625")
                TextBox263.Text = data_row12("taa626")
                TextBox262.Text = data_row12("taa627")
                Label189.Text = data_row12("taa628")
                Label188.Text = data_row12("taa629")
                If data_row12("taa630") = 1 Then
                    cli516 = 1
                    Button516.BackColor = Color.Gold
                Else
                    cli516 = 0
                    Button516.BackColor = Color.Transparent
                End If
                If data_row12("taa631") = 1 Then
                    cli515 = 1
                    Button515.BackColor = Color.Gold
                Else
                    cli515 = 0
                    Button515.BackColor = Color.Transparent
                End If
                If data_row12("taa632") = 1 Then
                    cli514 = 1
                    Button514.BackColor = Color.Gold
                Else
                    cli514 = 0
                    Button514.BackColor = Color.Transparent
                End If
                ' cli519 in taa633: Button519, Button520 or Button518.
                If data_row12("taa633") = 1 Then
                    cli519 = 1
                    Button519.BackColor = Color.Gold
                    Button520.BackColor = Color.Transparent
                    Button518.BackColor = Color.Transparent
                ElseIf data_row12("taa633") = 2 Then
                    cli519 = 2
                    Button519.BackColor = Color.Transparent
                    Button520.BackColor = Color.Gold
                    Button518.BackColor = Color.Transparent
                ElseIf data_row12("taa633") = 3 Then
                    cli519 = 3
                    Button519.BackColor = Color.Transparent
                    Button520.BackColor = Color.Transparent
                    Button518.BackColor = Color.Gold
                End If
                ' taa634 to taa644 for CheckBox81: TextBox284, TextBox285, TextBox283, TextBox282,
                ' Label199 and Label198, cli551 to cli549.
                If data_row12("taa634") = 1 Then
                    CheckBox81.Checked = True
                Else
                    CheckBox81.Checked = False
                End If
                TextBox284.Text = data_row12("taa635")
                TextBox285.Text = data_row12("taa636")
                TextBox283.Text = data_row12("taa637")
                TextBox282.Text = data_row12("taa638")
                Label199.Text = data_row12("taa639")
                Label198.Text = data_row12("taa640")
                If data_row12("taa641") = 1 Then
                    cli551 = 1
                    Button551.BackColor = Color.Gold
                Else
                    cli551 = 0
                    Button551.BackColor = Color.Transparent
                End If
                If data_row12("taa642") = 1 Then
                    cli550 = 1
                    Button550.BackColor = Color.Gold
                Else
                    cli550 = 0
                    Button550.BackColor = Color.Transparent
                End If
                If data_row12("taa643") = 1 Then
                    cli549 = 1
                    Button549.BackColor = Color.Gold
                Else
                    cli549 = 0
                    Button549.BackColor = Color.Transparent
                End If
                ' cli554 in taa644 lights Button554, Button555 or Button553.
                If data_row12("taa644") = 1 Then
                    cli554 = 1
                    Button554.BackColor = Color.Gold
                    Button555.BackColor = Color.Transparent
                    Button553.BackColor = Color.Transparent
                ElseIf data_row12("taa644") = 2 Then
                    cli554 = 2
                    Button554.BackColor = Color.Transparent
                    Button555.BackColor = Color.Gold
                    Button553.BackColor = Color.Transparent
                ElseIf data_row12("taa644") = 3 Then
                    cli554 = 3
                    Button554.BackColor = Color.Transparent
                    Button555.BackColor = Color.Transparent
                    Button553.BackColor = Color.Gold
                End If
                ' taa645 to taa653 for CheckBox82, a nine-column table-column block. TextBox286
                ' and TextBox287 are the positions, and the font labels come as Label200 then
                ' Label201. The style fields rise, cli560, cli561 and cli562, unlike the falling
                ' order of earlier blocks.
                If data_row12("taa645") = 1 Then
                    CheckBox82.Checked = True
                Else
                    CheckBox82.Checked = False
                End If
                TextBox286.Text = data_row12("taa646")
                TextBox287.Text = data_row12("taa647")
                Label200.Text = data_row12("taa648")
                Label201.Text = data_row12("taa649")
                If data_row12("taa650") = 1 Then
                    cli560 = 1
                    Button560.BackColor = Color.Gold
                Else
                    cli560 = 0
                    Button560.BackColor = Color.Transparent
                End If
                If data_row12("taa651") = 1 Then
                    cli561 = 1
                    Button561.BackColor = Color.Gold
                Else
                    cli561 = 0
                    Button561.BackColor = Color.Transparent
                End If
                If data_row12("taa652") = 1 Then
                    cli562 = 1
                    Button562.BackColor = Color.Gold
                Else
                    cli562 = 0
                    Button562.BackColor = Color.Transparent
                End If
                ' cli556 in taa653 lights Button556, Button557 or Button558 for 1, 2 or 3, in
                ' rising order.
                If data_row12("taa653") = 1 Then
                    cli556 = 1
                    Button556.BackColor = Color.Gold
                    Button557.BackColor = Color.Transparent
                    Button558.BackColor = Color.Transparent
                ElseIf data_row12("taa653") = 2 Then
                    cli556 = 2
                    Button556.BackColor = Color.Transparent
                    Button557.BackColor = Color.Gold
                    Button558.BackColor = Color.Transparent
                ElseIf data_row12("taa653") = 3 Then
                    cli556 = 3
                    Button556.BackColor = Color.Transparent
                    Button557.BackColor = Color.Transparent
                    Button558.BackColor = Color.Gold
                End If
                ' taa654 to taa664 for CheckBox83, full positions in the order TextBox289,
                ' TextBox288, TextBox290 and TextBox291, then Label202, Label203 and cli567 to
                ' cli569.
                If data_row12("taa654") = 1 Then
                    CheckBox83.Checked = True
                Else
                    CheckBox83.Checked = False
                End If
                TextBox289.Text = data_row12("taa655")
                TextBox288.Text = data_row12("taa656")
                TextBox290.Text = data_row12("taa657")
                TextBox291.Text = data_row12("taa658")
                Label202.Text = data_row12("taa659")
                Label203.Text = data_row12("taa660")
                If data_row12("taa661") = 1 Then
                    cli567 = 1
                    Button567.BackColor = Color.Gold
                Else
                    cli567 = 0
                    Button567.BackColor = Color.Transparent
                End If
                If data_row12("taa662") = 1 Then
                    cli568 = 1
                    Button568.BackColor = Color.Gold
                Else
                    cli568 = 0
                    Button568.BackColor = Color.Transparent
                End If
                If data_row12("taa663") = 1 Then
                    cli569 = 1
                    Button569.BackColor = Color.Gold
                Else
                    cli569 = 0
                    Button569.BackColor = Color.Transparent
                End If
                ' cli563 in taa664: Button563, Button564 or Button565.
                If data_row12("taa664") = 1 Then
                    cli563 = 1
                    Button563.BackColor = Color.Gold
                    Button564.BackColor = Color.Transparent
                    Button565.BackColor = Color.Transparent
                ElseIf data_row12("taa664") = 2 Then
                    cli563 = 2
                    Button563.BackColor = Color.Transparent
                    Button564.BackColor = Color.Gold
                    Button565.BackColor = Color.Transparent
                ElseIf data_row12("taa664") = 3 Then
                    cli563 = 3
                    Button563.BackColor = Color.Transparent
                    Button564.BackColor = Color.Transparent
                    Button565.BackColor = Color.Gold
                End If
                ' taa665 to taa676 for CheckBox86, a twelve-column text block. TextBox304 holds
                ' the text, TextBox305, TextBox306, TextBox303 and TextBox302 the positions, then
                ' Label209, Label208 and cli589 to cli587. CheckBox86, 85 and 84 run in falling
                ' order, as chh86 to chh84 do in the save lists.
                If data_row12("taa665") = 1 Then
                    CheckBox86.Checked = True
                Else
                    CheckBox86.Checked = False
                End If
                TextBox304.Text = data_row12("taa666")
                TextBox305.Text = data_row12("taa667")
                TextBox306.Text = data_row12("taa668")
                TextBox303.Text = data_row12("taa669")
                TextBox302.Text = data_row12("taa670")
                Label209.Text = data_row12("taa671")
                Label208.Text = data_row12("taa672")
                If data_row12("taa673") = 1 Then
                    cli589 = 1
                    Button589.BackColor = Color.Gold
                Else
                    cli589 = 0
                    Button589.BackColor = Color.Transparent
                End If
                If data_row12("taa674") = 1 Then
                    cli588 = 1
                    Button588.BackColor = Color.Gold
                Else
                    cli588 = 0
                    Button588.BackColor = Color.Transparent
                End If
                If data_row12("taa675") = 1 Then
                    cli587 = 1
                    Button587.BackColor = Color.Gold
                Else
                    cli587 = 0
                    Button587.BackColor = Color.Transparent
                End If
                ' cli570 in taa676 lights Button570, Button571 or Button572.
                If data_row12("taa676") = 1 Then
                    cli570 = 1
                    Button570.BackColor = Color.Gold
                    Button571.BackColor = Color.Transparent
                    Button572.BackColor = Color.Transparent
                ElseIf data_row12("taa676") = 2 Then
                    cli570 = 2
                    Button570.BackColor = Color.Transparent
                    Button571.BackColor = Color.Gold
                    Button572.BackColor = Color.Transparent
                ElseIf data_row12("taa676") = 3 Then
                    cli570 = 3
                    Button570.BackColor = Color.Transparent
                    Button571.BackColor = Color.Transparent
                    Button572.BackColor = Color.Gold
                End If
                ' taa677 to taa688 for CheckBox85, a text block: TextBox299 holds the text,
                ' TextBox300, TextBox301, TextBox298 and TextBox297 the positions, then Label207,
                ' Label206 and cli585 to cli583.
                If data_row12("taa677") = 1 Then
                    CheckBox85.Checked = True
                Else
                    CheckBox85.Checked = False
                End If
                TextBox299.Text = data_row12("taa678")
                TextBox300.Text = data_row12("taa679")
                TextBox301.Text = data_row12("taa680")
                TextBox298.Text = data_row12("taa681")
                TextBox297.Text = data_row12("taa682")
                Label207.Text = data_row12("taa683")
                Label206.Text = data_row12("taa684")
                If data_row12("taa685") = 1 Then
                    cli585 = 1
                    Button585.BackColor = Color.Gold
                Else
                    cli585 = 0
                    Button585.BackColor = Color.Transparent
                End If
                If data_row12("taa686") = 1 Then
                    cli584 = 1
                    Button584.BackColor = Color.Gold
                Else
                    cli584 = 0
                    Button584.BackColor = Color.Transparent
                End If
                If data_row12("taa687") = 1 Then
                    cli583 = 1
                    Button583.BackColor = Color.Gold
                Else
                    cli583 = 0
                    Button583.BackColor = Color.Transparent
                End If
                ' cli573 in taa688: Button573, Button574 or Button575 for 1, 2 or 3.
                If data_row12("taa688") = 1 Then
                    cli573 = 1
                    Button573.BackColor = Color.Gold
                    Button574.BackColor = Color.Transparent
                    Button575.BackColor = Color.Transparent
                ElseIf data_row12("taa688") = 2 Then
                    cli573 = 2
                    Button573.BackColor = Color.Transparent
                    Button574.BackColor = Color.Gold
                    Button575.BackColor = Color.Transparent
                ElseIf data_row12("taa688") = 3 Then
                    cli573 = 3
                    Button573.BackColor = Color.Transparent
                    Button574.BackColor = Color.Transparent
                    Button575.BackColor = Color.Gold
                End If
                ' taa689 to taa700 for CheckBox84, the last text block: TextBox294 holds the text,
                ' TextBox295, TextBox296, TextBox293 and TextBox292 the positions, then Label205,
                ' Label204 and cli581 to cli579.
                If data_row12("taa689") = 1 Then
                    CheckBox84.Checked = True
                Else
                    CheckBox84.Checked = False
                End If
                TextBox294.Text = data_row12("taa690")
                TextBox295.Text = data_row12("taa691")
                TextBox296.Text = data_row12("taa692")
                TextBox293.Text = data_row12("taa693")
                TextBox292.Text = data_row12("taa694")
                Label205.Text = data_row12("taa695")
                Label204.Text = data_row12("taa696")
                If data_row12("taa697") = 1 Then
                    cli581 = 1
                    Button581.BackColor = Color.Gold
                Else
                    cli581 = 0
                    Button581.BackColor = Color.Transparent
                End If
                If data_row12("taa698") = 1 Then
                    cli580 = 1
                    Button580.BackColor = Color.Gold
                Else
                    cli580 = 0
                    Button580.BackColor = Color.Transparent
                End If
                If data_row12("taa699") = 1 Then
                    cli579 = 1
                    Button579.BackColor = Color.Gold
                Else
                    cli579 = 0
                    Button579.BackColor = Color.Transparent
                End If
                ' cli576 in taa700 lights Button576, Button577 or Button578.
                If data_row12("taa700") = 1 Then
                    cli576 = 1
                    Button576.BackColor = Color.Gold
                    Button577.BackColor = Color.Transparent
                    Button578.BackColor = Color.Transparent
                ElseIf data_row12("taa700") = 2 Then
                    cli576 = 2
                    Button576.BackColor = Color.Transparent
                    Button577.BackColor = Color.Gold
                    Button578.BackColor = Color.Transparent
                ElseIf data_row12("taa700") = 3 Then
                    cli576 = 3
                    Button576.BackColor = Color.Transparent
                    Button577.BackColor = Color.Transparent
                    Button578.BackColor = Color.Gold
                End If
                ' taa701 to taa711 for CheckBox87: TextBox309, TextBox310, TextBox308, TextBox307,
                ' Label211 and Label210, cli593 to cli591.
                If data_row12("taa701") = 1 Then
                    CheckBox87.Checked = True
                Else
                    CheckBox87.Checked = False
                End If
                TextBox309.Text = data_row12("taa702")
                TextBox310.Text = data_row12("taa703")
                TextBox308.Text = data_row12("taa704")
                TextBox307.Text = data_row12("taa705")
                Label211.Text = data_row12("taa706")
                Label210.Text = data_row12("taa707")
                If data_row12("taa708") = 1 Then
                    cli593 = 1
                    Button593.BackColor = Color.Gold
                Else
                    cli593 = 0
                    Button593.BackColor = Color.Transparent
                End If
                If data_row12("taa709") = 1 Then
                    cli592 = 1
                    Button592.BackColor = Color.Gold
                Else
                    cli592 = 0
                    Button592.BackColor = Color.Transparent
                End If
                If data_row12("taa710") = 1 Then
                    cli591 = 1
                    Button591.BackColor = Color.Gold
                Else
                    cli591 = 0
                    Button591.BackColor = Color.Transparent
                End If
                ' cli596 in taa711: Button596, Button597 or Button595.
                If data_row12("taa711") = 1 Then
                    cli596 = 1
                    Button596.BackColor = Color.Gold
                    Button597.BackColor = Color.Transparent
                    Button595.BackColor = Color.Transparent
                ElseIf data_row12("taa711") = 2 Then
                    cli596 = 2
                    Button596.BackColor = Color.Transparent
                    Button597.BackColor = Color.Gold
                    Button595.BackColor = Color.Transparent
                ElseIf data_row12("taa711") = 3 Then
                    cli596 = 3
                    Button596.BackColor = Color.Transparent
                    Button597.BackColor = Color.Transparent
                    Button595.BackColor = Color.Gold
                End If
                ' taa712 to taa720 for CheckBox88, a table-column block: TextBox311 and
                ' TextBox312, Label212 then Label213, and the rising style fields cli602 to
                ' cli604.
                If data_row12("taa712") = 1 Then
                    CheckBox88.Checked = True
                Else
                    CheckBox88.Checked = False
                End If
                TextBox311.Text = data_row12("taa713")
                TextBox312.Text = data_row12("taa714")
                Label212.Text = data_row12("taa715")
                Label213.Text = data_row12("taa716")
                If data_row12("taa717") = 1 Then
                    cli602 = 1
                    Button602.BackColor = Color.Gold
                Else
                    cli602 = 0
                    Button602.BackColor = Color.Transparent
                End If
                If data_row12("taa718") = 1 Then
                    cli603 = 1
                    Button603.BackColor = Color.Gold
                Else
                    cli603 = 0
                    Button603.BackColor = Color.Transparent
                End If
                If data_row12("taa719") = 1 Then
                    cli604 = 1
                    Button604.BackColor = Color.Gold
                Else
                    cli604 = 0
                    Button604.BackColor = Color.Transparent
                End If
                ' cli598 in taa720 lights Button598, Button599 or Button600.
                If data_row12("taa720") = 1 Then
                    cli598 = 1
                    Button598.BackColor = Color.Gold
                    Button599.BackColor = Color.Transparent
                    Button600.BackColor = Color.Transparent
                ElseIf data_row12("taa720") = 2 Then
                    cli598 = 2
                    Button598.BackColor = Color.Transparent
                    Button599.BackColor = Color.Gold
                    Button600.BackColor = Color.Transparent
                ElseIf data_row12("taa720") = 3 Then
                    cli598 = 3
                    Button598.BackColor = Color.Transparent
                    Button599.BackColor = Color.Transparent
                    Button600.BackColor = Color.Gold
                End If
                ' ComboBox6 takes the taa721 text; the save lists return it trimmed right after
                ' the chh88 block.
                ComboBox6.Text = data_row12("taa721")
                ' taa722 to taa732 for CheckBox89: TextBox314, TextBox313, TextBox315, TextBox316,
                ' Label215 and Label216, cli609 to cli611.
                If data_row12("taa722") = 1 Then
                    CheckBox89.Checked = True
                Else
                    CheckBox89.Checked = False
                End If
                TextBox314.Text = data_row12("taa723")
                TextBox313.Text = data_row12("taa724")
                TextBox315.Text = data_row12("taa725")
                TextBox316.Text = data_row12("taa726")
                Label215.Text = data_row12("taa727")
                Label216.Text = data_row12("taa728")
                If data_row12("taa729") = 1 Then
                    cli609 = 1
                    Button609.BackColor = Color.Gold
                Else
                    cli609 = 0
                    Button609.BackColor = Color.Transparent
                End If
                If data_row12("taa730") = 1 Then
                    cli610 = 1
                    Button610.BackColor = Color.Gold
                Else
                    cli610 = 0
                    Button610.BackColor = Color.Transparent
                End If
                If data_row12("taa731") = 1 Then
                    cli611 = 1
                    Button611.BackColor = Color.Gold
                Else
                    cli611 = 0
                    Button611.BackColor = Color.Transparent
                End If
                ' cli605 in taa732: Button605, Button606 or Button607 for 1, 2 or 3.
                If data_row12("taa732") = 1 Then
                    cli605 = 1
                    Button605.BackColor = Color.Gold
                    Button606.BackColor = Color.Transparent
                    Button607.BackColor = Color.Transparent
                ElseIf data_row12("taa732") = 2 Then
                    cli605 = 2
                    Button605.BackColor = Color.Transparent
                    Button606.BackColor = Color.Gold
                    Button607.BackColor = Color.Transparent
                ElseIf data_row12("taa732") = 3 Then
                    cli605 = 3
                    Button605.BackColor = Color.Transparent
                    Button606.BackColor = Color.Transparent
                    Button607.BackColor = Color.Gold
                End If
                ' taa733 to taa743 belong to CheckBox91, stored before CheckBox90's block:
                ' TextBox322, TextBox321, TextBox323, TextBox324, Label219 and Label220, cli623 to
                ' cli625. The save lists pass chh91 before chh90 to match.
                If data_row12("taa733") = 1 Then
                    CheckBox91.Checked = True
                Else
                    CheckBox91.Checked = False
                End If
                TextBox322.Text = data_row12("taa734")
                TextBox321.Text = data_row12("taa735")
                TextBox323.Text = data_row12("taa736")
                TextBox324.Text = data_row12("taa737")
                Label219.Text = data_row12("taa738")
                Label220.Text = data_row12("taa739")
                If data_row12("taa740") = 1 Then
                    cli623 = 1
                    Button623.BackColor = Color.Gold
                Else
                    cli623 = 0
                    Button623.BackColor = Color.Transparent
                End If
                If data_row12("taa741") = 1 Then
                    cli624 = 1
                    Button624.BackColor = Color.Gold
                Else
                    cli624 = 0
                    Button624.BackColor = Color.Transparent
                End If
                If data_row12("taa742") = 1 Then
                    cli625 = 1
                    Button625.BackColor = Color.Gold
                Else
                    cli625 = 0
                    Button625.BackColor = Color.Transparent
                End If
                ' cli619 in taa743 lights Button619, Button620 or Button621.
                If data_row12("taa743") = 1 Then
                    cli619 = 1
                    Button619.BackColor = Color.Gold
                    Button620.BackColor = Color.Transparent
                    Button621.BackColor = Color.Transparent
                ElseIf data_row12("taa743") = 2 Then
                    cli619 = 2
                    Button619.BackColor = Color.Transparent
                    Button620.BackColor = Color.Gold
                    Button621.BackColor = Color.Transparent
                ElseIf data_row12("taa743") = 3 Then
                    cli619 = 3
                    Button619.BackColor = Color.Transparent
                    Button620.BackColor = Color.Transparent
                    Button621.BackColor = Color.Gold
                End If
                ' taa744 to taa748 are the last columns read: a show flag and four positions, with
                ' no font or style columns. The save lists close this block with four Val values
                ' before the padding strings.
                If data_row12("taa744") = 1 Then
                    CheckBox90.Checked = True
                Else
                    CheckBox90.Checked = False
                End If
                TextBox319.Text = data_row12("taa745")
                TextBox320.Text = data_row12("taa746")
                TextBox318.Text = data_row12("taa747")
                TextBox317.Text = data_row12("taa748")
            Else
                ' Page 1 repeats its reset's defaults here; page 2's defaults stand in
                ' ToolStripButton1_Click, which is called instead (it also proposes the next number).
                ToolStripButton1_Click(Nothing, EventArgs.Empty)
                ' Set after the page reset, so whatever ToolStripButton1_Click does to this label,
                ' the page ends with it visible.
                ToolStripLabel5.Visible = True
                boi1 = "o"
                ' A loaded template stores its taa01 in bba1; the not-found path stores 0 instead.
                bba1 = 0
            End If
        Catch ex As Exception
            ' Load failures show the A2713 box. Controls filled before the failure keep their new
            ' values.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2713")
        End Try
    End Sub

    ''' <summary>
    ''' Clears (t1 = "0") the default-template flag taa164 of the drarador014 row whose serial is
    ''' t2, before saave/saave1 and updatee/updatee1 store a new default. It hides Module3's
    ''' update_record1, which writes other columns.
    ''' </summary>
    Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' Opens a connection for each call; the Finally closes it whether the update succeeds or
        ' fails.
        Try
            ' oCmd is an outer field whose only use here is to hold the connection; the statement
            ' itself runs on Command21.
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            oCmd.Connection.Open()
            ' Writes only taa164, keyed by serial. table_name is concatenated into the statement,
            ' and the calls in this file pass only drarador014.
            Dim BLL As String = "update " & table_name & " set taa164 = @t1 where serial = @t2"
            Dim Command21 = New SqlCommand(BLL, oCmd.Connection)
            ' If() turns Nothing into an empty string, so a missing value binds as an empty
            ' string. The calls here always pass 0 as text.
            Command21.Parameters.AddWithValue("@t1", If(t1, ""))
            ' t2 arrives as text even though saave1 and updatee1 hold Integer serials, so a serial
            ' of 37 is bound as the string 37 and the server compares it with the serial column.
            Command21.Parameters.AddWithValue("@t2", If(t2, ""))
            ' The affected row count is not read. A serial that matches nothing changes nothing
            ' and raises no message.
            Command21.ExecuteNonQuery()

        Catch ex As Exception
            ' Failures show the A1687 box and are not rethrown. saave1 and updatee1 therefore
            ' continue as if the flag had been cleared.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1687")
        Finally
            ' Runs on both the success and the failure path, so each call leaves its connection
            ' closed.
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
