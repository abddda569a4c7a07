' Saves the settings shown on this form for the user picked in ListBox1. The click handler copies
' control values into variables declared outside this method, checks that a user is chosen and
' that bas656 is filled, then runs a fixed sequence of Update_record calls. Those calls write the
' variables to the basics, basics1 and basics2 tables, passing the user name, and in most calls
' the column name uname. ProgressBar1 is stepped between groups of writes and is reset to zero in
' the Finally block, whether the save completes, fails or exits early.
Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses two Try blocks. A failure while reading controls is reported under code A5423 but does
    ''' not stop the save. The second block does the validation and every write, and any exception
    ''' there is reported as A5424. Variables this method does not assign are saved with whatever
    ''' values they already hold.
    ''' </summary>
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        Try
            ' With no selection userg becomes Nothing, and the check at the top of the second
            ' block stops the save. If any line here throws, the remaining assignments in this
            ' block are skipped, so those variables keep their earlier values.
            userg = ListBox1.SelectedItem
            bas37 = TextBox216.Text.Trim
            bas38 = TextBox35.Text.Trim
            bas656 = TextBox36.Text.Trim
            bas657 = TextBox252.Text.Trim
            ' reselbox is written only at the end of the long Update_record9 call below.
            reselbox = ComboBox54.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5423")
        End Try
        Try

            ' Exit Sub inside this Try still runs the Finally block, so the progress bar is reset
            ' even on an early exit.
            If ListBox1.SelectedItem Is Nothing Then
                MsgBox("الرجاء اختيار المستخدم", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If
            ' The value was trimmed above, so a box holding only spaces counts as empty here.
            ' bas656 is the last value written, in Update_record16.
            If bas656 = "" Then
                MsgBox("الرجاء التأكد من ربط حساب دائن اخراج مواد لفاتورة اخراج مواد", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            Else

            End If
            ' Both calls run before the grid is read and before any write, so they happen even if
            ' a later step fails.
            CheckedListBox()
            Ref_chek()
            ' Commits a cell that is still being edited, so the Value reads below see what the
            ' user typed rather than the old cell content.
            DataGridView7.EndEdit()

            ' The grid needs at least six rows. With fewer, the row index throws, the catch
            ' reports A5424, and no write has run yet. The six values are saved together in
            ' Update_record24.
            bas754 = DataGridView7.Rows(0).Cells("Column2").Value
            bas755 = DataGridView7.Rows(1).Cells("Column2").Value
            bas756 = DataGridView7.Rows(2).Cells("Column2").Value

            bas757 = DataGridView7.Rows(3).Cells("Column2").Value
            bas758 = DataGridView7.Rows(4).Cells("Column2").Value
            bas759 = DataGridView7.Rows(5).Cells("Column2").Value

            ' ComboBox25 wins when both boxes hold text. If both are blank, bas41 is left
            ' unchanged and is still written by Update_record4.
            If ComboBox25.Text.Trim <> "" Then
                bas41 = ComboBox25.Text
            ElseIf ComboBox65.Text.Trim <> "" Then
                bas41 = ComboBox65.Text

            End If

            bas409 = ComboBox45.Text

            ' If none of the three buttons is checked, bas136 keeps its prior value. bas136 is
            ' saved in Update_record4, and bas765 below is saved in Update_record25.
            If RadioButton137.Checked = True Then
                bas136 = "1"
            ElseIf RadioButton136.Checked = True Then
                bas136 = "2"
            ElseIf RadioButton1.Checked = True Then
                bas136 = "3"
            End If

            If RadioButton140.Checked = True Then
                bas765 = "1"
            ElseIf RadioButton139.Checked = True Then
                bas765 = "2"
            ElseIf RadioButton138.Checked = True Then
                bas765 = "3"
            End If

            ' bas652 is saved through Update_record18.
            If SwitchButton1.Value = True Then
                bas652 = 37
            Else
                bas652 = 67
            End If

            ' Each checkbox becomes 0 or 1. bas775, bas776 and bas777 go to Update_record27, and
            ' bas760 goes to Update_record25.
            If CheckBox105.Checked = False Then
                bas775 = 0
            Else
                bas775 = 1
            End If

            If CheckBox190.Checked = False Then
                bas776 = 0
            Else
                bas776 = 1
            End If

            If CheckBox98.Checked = False Then
                bas777 = 0
            Else
                bas777 = 1
            End If

            If CheckBox280.Checked = False Then
                bas760 = 0
            Else
                bas760 = 1
            End If


            ' Saved together with the three flags above in Update_record27.
            bas778 = ComboBox51.Text


            ' The bar is stepped as groups of writes finish. If a call throws, the bar stays at
            ' the last step reached until the Finally block resets it.
            ProgressBar1.Value = 10
            ' The writes begin here. Calls that pass "uname" list column names, each followed by
            ' the value to store in it. The others pass values by position.
            Update_record1("basics", userg, bas2, mony, finshow, fnscub, bas3, bas5, bas6, bas8, bas11, m_fm, fibashow, fiunshow, fidnshow)

            ' bas779 and bas780 are not assigned in this method, so their current values are
            ' stored.
            Update_record23("basics2", "uname", userg, "bas681", bas681, "bas682", bas682, "bas683", bas683, "bas684", bas684, "bas685", bas685, "bas686", bas686, "bas687", bas687, "bas688", bas688, "bas689", bas689, "bas690", bas690, "bas691", bas691, "bas692", bas692, "bas693", bas693, "bas694", bas694, "bas695", bas695, "bas696", bas696, "bas697", bas697, "bas698", bas698, "bas699", bas699, "bas700", bas700, "bas701", bas701, "bas702", bas702, "bas703", bas703, "bas704", bas704, "bas705", bas705, "bas706", bas706, "bas707", bas707, "bas779", bas779, "bas780", bas780)
            ProgressBar1.Value = 20
            ' bas37 was read from TextBox216 in the first Try block.
            Update_record2("basics", userg, dpayp, dpayw, paybox, bbar, bas3, bnumber_show, bdis, bnshow, bnscub, bas44, bas10, bas9, bas12, m_buy, m_fdis_b, fipshow, bas7, m_tran_b, bbashow, bpshow, bdshow, bunshow, bdnshow, bushow, bsshow, pmonym, bas64, bas65, bas66, bas67, bas68, bas69, bas70, bas71, bas72, bas73, bas74, bas75, bas76, bas77, bas78, bas79, bas80, bas81, bas82, bas83, bas87, bas88, sbshow, bas4, bond_note, bas134, bas135, bas37, bas45, bas47)

            Update_record11("basics1", "uname", userg, "bas311", bas311, "bas312", bas312, "bas313", bas313, "bas314", bas314, "bas315", bas315, "bas316", bas316, "bas317", bas317, "bas318", bas318, "bas319", bas319, "bas320", bas320, "bas321", bas321, "bas322", bas322, "bas323", bas323, "bas324", bas324, "bas325", bas325, "bas326", bas326, "bas327", bas327, "bas328", bas328, "bas329", bas329, "bas474", bas474, "bas475", bas475, "bas379", bas379, "bas563", bas563, "bas573", bas573, "bas664", bas664, "bas665", bas665, "bas666", bas666)

            ProgressBar1.Value = 30
            ' The Update_record calls run one after another. A failure in any call skips every
            ' call after it.
            Update_record3("basics", userg, drepayp, repayw, repaybox, rbbar, rpmony, rbdis, rbnshow, rbnscub, fibname, rb_not, bas23, m_rebuy, m_fdis_r, m_tran_rb, rbbashow, rbpshow, rbdshow, rbunshow, rbdnshow, rbushow, rbsshow, bas40, s_not, fnumshow, rbbname)

            Update_record26("basics2", "uname", userg, "bas739", bas739)

            ProgressBar1.Value = 40
            ' Carries bas38, bas41 and bas136 set earlier in this method, so those assignments
            ' must come before this call.
            Update_record4("basics", userg, selp, selw, selbox, sbar, smony, snumshow, sdis, bas30, snscub, bas13, bas25, d_payment, bas26, fidshow, m_sel, m_sdis_s, m_tran_s, sbashow, spshow, sdshow, sunshow, sdnshow, sushow, ssshow, agent_s, bas29, bas31, bas32, sbname, snshow, bas38, bas41, bas1, bas14, bas17, bas18, bas19, bas20, bas21, bas22, bas50, bas43, bas51, bas52, bas53, bas54, bas55, bas56, bas57, bas58, bas59, bas60, bas61, bas62, bas136, bas140, bas141, bas142, bas143, bas144, bas145, bas146, bas245, bas246, bas247, bas248, bas249, bas251, bas252, bas254, bas255, reselp, rsunshow, rsushow, rsdshow, rssshow, rsnumshow, m_sdis_r, m_tran_rs, rs_not, f_not, rsnscub, fiushow)

            Update_record10("basics1", "uname", userg, "bas291", bas291, "bas292", bas292, "bas293", bas293, "bas294", bas294, "bas295", bas295, "bas296", bas296, "bas297", bas297, "bas298", bas298, "bas299", bas299, "bas300", bas300, "bas301", bas301, "bas302", bas302, "bas303", bas303, "bas304", bas304, "bas305", bas305, "bas306", bas306, "bas307", bas307, "bas308", bas308, "bas309", bas309, "bas417", bas417, "bas567", bas567, "bas568", bas568, "bas577", bas577, "bas650", bas650, "bas663", bas663, "bas667", bas667, "bas668", bas668, "bas669", bas669, "bas670", bas670, "bas671", bas671, "bas672", bas672, "bas673", bas673, "bas674", bas674, "bas675", bas675)

            ' Depends on bas765 and bas760 being set by the radio and checkbox steps above.
            Update_record25("basics2", "uname", userg, "bas714", bas714, "bas715", bas715, "bas716", bas716, "bas729", bas729, "bas747", bas747, "bas765", bas765, "bas760", bas760, "bas785", bas785, "bas790", bas790)


            ProgressBar1.Value = 50
            Update_record6("basics", userg, bas33, bas34, bas35, bas36, bas253, bas256)
            ' Stores the three checkbox flags and the ComboBox51 text collected above.
            Update_record27("basics2", "uname", userg, "bas775", bas775, "bas776", bas776, "bas777", bas777, "bas778", bas778)

            ProgressBar1.Value = 85
            ' Run here as well: a box left untouched leaves bas94 as loaded (empty in a new company), and Update_record7 takes it as a number.
            CheckBox128_CheckedChanged(sender, e)
            Update_record7("basics", userg, bas91, bas92, bas93, bas94, bas95, bas96, bas97, bas98, bas99, bas100, bas101, bas102, bas103, bas104, bas105, bas106, bas107, bas108, bas109, bas110, bas111, bas112, bas113, bas114, bas115, bas116, bas117, bas118, bas119, bas120, bas121, bas122, bas123, bas124, bas125, bas126, bas127, bas128, bas129, bas130, bas131, bas132, bas133)
            Update_record9("basics", userg, bas147, bas148, bas149, bas150, bas151, bas152, bas153, bas154, bas155, bas156, bas157, bas158, bas164, bas165, bas166, bas167, bas168, bas169, bas170, bas171, bas172, bas173, bas174, bas175, bas176, bas177, bas178, bas179, bas180, bas181, bas182, bas163, bas183, bas184, bas162, bas185, bas186, bas187, bas188, bas160, bas189, bas190, bas191, bas161, bas192, bas193, bas194, bas195, bas196, bas197, bas198, bas199, bas200, bas201, bas202, bas203, bas204, bas205, bas206, bas207, bas208, bas209, bas210, bas211, bas212, bas213, bas214, bas215, bas216, bas217, bas218, bas219, bas220, bas221, bas222, bas223, bas224, bas225, bas238, bas226, bas227, bas228, bas229, bas230, bas231, bas232, bas233, bas234, bas235, bas236, bas237, bas239, bas137, bas16, reselbox)

            ' Label244 and ComboBox60 are read directly here instead of through a variable. The
            ' second Trim has no further effect on the text.
            Update_record18("basics1", userg, bas414, bas574, bas575, bas576, Label244.Text.Trim().Trim(), ComboBox60.Text.Trim(), bas582, bas583, bas585, bas646, bas652, bas548, bas595)

            ' Writes the six grid values captured after EndEdit, together with bas711 through
            ' bas768.
            Update_record24("basics2", "uname", userg, "bas711", bas711, "bas712", bas712, "bas713", bas713, "bas717", bas717, "bas754", bas754, "bas755", bas755, "bas756", bas756, "bas757", bas757, "bas758", bas758, "bas759", bas759, "bas766", bas766, "bas767", bas767, "bas768", bas768)

            ProgressBar1.Value = 90

            Update_record8("basics", userg, bas138)

            Update_record19("basics1", userg, bas651)

            ' The bar reaches 100 before the last group of writes runs, so a full bar does not
            ' mean the save has finished.
            ProgressBar1.Value = 100

            ' Column order in this list does not follow numeric order; each name is paired with
            ' the variable of the same name.
            Update_record13("basics", "uname", userg, "bas261", bas261, "bas283", bas283, "bas284", bas284, "bas288", bas288, "bas285", bas285, "bas287", bas287, "bas286", bas286, "bas267", bas267, "bas268", bas268, "bas270", bas270, "bas271", bas271, "bas274", bas274, "bas275", bas275, "bas279", bas279, "bas276", bas276, "bas278", bas278, "bas277", bas277, "bas262", bas262, "bas263", bas263, "bas257", bas257, "bas265", bas265, "bas289", bas289, "bas282", bas282, "bas266", bas266, "bas272", bas272, "bas273", bas273, "bas280", bas280, "bas290", bas290, "bas281", bas281, "bas260", bas260, "bas269", bas269, "bas240", bas240, "bas259", bas259)

            Update_record12("basics1", "uname", userg, "bas331", bas331, "bas332", bas332, "bas333", bas333, "bas334", bas334, "bas335", bas335, "bas336", bas336, "bas338", bas338, "bas339", bas339, "bas340", bas340, "bas341", bas341, "bas342", bas342, "bas343", bas343, "bas344", bas344, "bas345", bas345, "bas346", bas346, "bas347", bas347, "bas348", bas348, "bas349", bas349, "bas350", bas350, "bas351", bas351, "bas352", bas352, "bas353", bas353, "bas354", bas354, "bas355", bas355, "bas356", bas356, "bas357", bas357, "bas358", bas358, "bas359", bas359, "bas360", bas360, "bas361", bas361, "bas362", bas362, "bas363", bas363, "bas364", bas364, "bas365", bas365, "bas366", bas366, "bas367", bas367, "bas368", bas368, "bas369", bas369, "bas370", bas370, "bas371", bas371, "bas372", bas372, "bas373", bas373, "bas374", bas374, "bas337", bas337)

            Update_record20("basics", "uname", userg, "bas39", bas39)

            Update_record14("basics1", "uname", userg, "bas378", bas378, "bas380", bas380, "bas381", bas381, "bas382", bas382, "bas383", bas383, "bas384", bas384, "bas385", bas385, "bas386", bas386, "bas387", bas387, "bas388", bas388, "bas389", bas389, "bas390", bas390, "bas391", bas391, "bas392", bas392, "bas393", bas393, "bas394", bas394, "bas395", bas395, "bas396", bas396, "bas397", bas397, "bas398", bas398, "bas399", bas399, "bas400", bas400, "bas401", bas401, "bas402", bas402, "bas403", bas403, "bas404", bas404, "bas405", bas405, "bas406", bas406, "bas407", bas407, "bas408", bas408, "bas409", bas409, "bas410", bas410, "bas411", bas411, "bas412", bas412, "bas413", bas413, "bas418", bas418, "bas419", bas419, "bas420", bas420, "bas421", bas421, "bas422", bas422, "bas423", bas423, "bas424", bas424, "bas425", bas425, "bas426", bas426, "bas427", bas427, "bas428", bas428, "bas429", bas429, "bas430", bas430, "bas431", bas431, "bas432", bas432, "bas433", bas433, "bas434", bas434, "bas435", bas435, "bas436", bas436, "bas437", bas437, "bas438", bas438, "bas439", bas439, "bas440", bas440, "bas441", bas441, "bas442", bas442, "bas443", bas443, "bas445", bas445, "bas446", bas446, "bas447", bas447, "bas448", bas448, "bas449", bas449, "bas451", bas451, "bas452", bas452, "bas453", bas453, "bas454", bas454, "bas455", bas455, "bas456", bas456, "bas457", bas457, "bas458", bas458, "bas459", bas459, "bas460", bas460, "bas461", bas461, "bas462", bas462, "bas463", bas463, "bas464", bas464, "bas465", bas465, "bas466", bas466, "bas467", bas467, "bas468", bas468, "bas469", bas469, "bas470", bas470, "bas471", bas471, "bas472", bas472)

            Update_record15("basics1", "uname", userg, "bas476", bas476, "bas477", bas477, "bas478", bas478, "bas479", bas479, "bas480", bas480, "bas481", bas481, "bas482", bas482, "bas483", bas483, "bas484", bas484, "bas485", bas485, "bas486", bas486, "bas487", bas487, "bas488", bas488, "bas489", bas489, "bas490", bas490, "bas491", bas491, "bas492", bas492, "bas493", bas493, "bas494", bas494, "bas495", bas495, "bas496", bas496, "bas497", bas497, "bas498", bas498, "bas499", bas499, "bas500", bas500, "bas501", bas501, "bas502", bas502, "bas503", bas503, "bas504", bas504, "bas505", bas505, "bas506", bas506, "bas507", bas507, "bas508", bas508, "bas509", bas509, "bas547", bas547)

            Update_record17("basics", "uname", userg, "rsdis", rsdis, "m_resel", m_resel)
            ' Includes bas657, taken from TextBox252 in the first Try block.
            Update_record21("basics1", "uname", userg, "bas510", bas510, "bas512", bas512, "bas513", bas513, "bas514", bas514, "bas515", bas515, "bas516", bas516, "bas517", bas517, "bas518", bas518, "bas519", bas519, "bas520", bas520, "bas521", bas521, "bas522", bas522, "bas523", bas523, "bas524", bas524, "bas525", bas525, "bas526", bas526, "bas527", bas527, "bas528", bas528, "bas529", bas529, "bas530", bas530, "bas531", bas531, "bas532", bas532, "bas533", bas533, "bas534", bas534, "bas535", bas535, "bas536", bas536, "bas537", bas537, "bas538", bas538, "bas539", bas539, "bas540", bas540, "bas541", bas541, "bas542", bas542, "bas543", bas543, "bas544", bas544, "bas545", bas545, "bas546", bas546, "bas549", bas549, "bas550", bas550, "bas551", bas551, "bas552", bas552, "bas553", bas553, "bas554", bas554, "bas555", bas555, "bas556", bas556, "bas557", bas557, "bas558", bas558, "bas559", bas559, "bas560", bas560, "bas561", bas561, "bas657", bas657)
            Update_record211("basics2", "uname", userg, "bas770", bas770, "bas771", bas771, "bas772", bas772)
            ' Ends with bas656, the value that must be non-empty for the save to start.
            Update_record16("basics1", "uname", userg, "bas594", bas594, "bas596", bas596, "bas597", bas597, "bas598", bas598, "bas599", bas599, "bas600", bas600, "bas601", bas601, "bas602", bas602, "bas603", bas603, "bas604", bas604, "bas605", bas605, "bas606", bas606, "bas607", bas607, "bas608", bas608, "bas609", bas609, "bas610", bas610, "bas611", bas611, "bas612", bas612, "bas613", bas613, "bas614", bas614, "bas615", bas615, "bas616", bas616, "bas617", bas617, "bas620", bas620, "bas621", bas621, "bas622", bas622, "bas623", bas623, "bas624", bas624, "bas625", bas625, "bas626", bas626, "bas627", bas627, "bas628", bas628, "bas629", bas629, "bas630", bas630, "bas632", bas632, "bas633", bas633, "bas634", bas634, "bas635", bas635, "bas636", bas636, "bas637", bas637, "bas638", bas638, "bas639", bas639, "bas640", bas640, "bas641", bas641, "bas642", bas642, "bas643", bas643, "bas644", bas644, "bas645", bas645, "bas656", bas656)

            ' Shown only when every Update_record call returned without throwing.
            MsgBox("لقد تم حفظ التعديلات الحالية بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
        Catch ex As Exception
            ' Calls that finished before the exception are not reversed by this method, so part of
            ' the settings may already be stored.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5424")


        Finally
            ' The string "0" is converted to the integer 0 when assigned. This runs after success,
            ' failure or the early exits above.
            ProgressBar1.Value = "0"
        End Try
    End Sub
End Class
