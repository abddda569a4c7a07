' Fills the invoice-settings page from global setting variables, which must already hold the
' user's values when Open_inv runs. The whole fill sits in one Try. The first failure, such as an
' index past the end of a checked list or of ComboBox59's items, stops the fill at that point. The
' error is shown in a message box, the controls set so far keep their new values, and the rest are
' left as they were. The assignments do not depend on each other, so their order only decides
' which controls get set before a failure. The nfff guard is raised on entry and dropped in
' Finally, so it is back to "0" whether the fill finishes or fails.
Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the invoice settings that Lod_vale1 loaded for user in the option controls, the way
    ''' each control's own handler (and Label7 at save time) stores them: a check box is on when its
    ''' flag holds its "on" value, a radio button when its setting holds its code, a list item when
    ''' its flag is "1", and a text or combo box shows its setting. nfff stays "1" meanwhile, so the
    ''' account boxes run no search.
    ''' </summary>
    Sub Open_inv(ByVal user As String)
        ' No line below reads a control back. Every value comes from the setting variables in
        ' memory, so the result depends only on what they hold when this runs.
        Try
            ' This is raised before the first control changes, because writing Checked or Text
            ' raises the controls' change events while the fill is still going on.
            nfff = "1"
            ' A coded choice maps each known value to one radio button. A value that matches none
            ' of the listed codes, such as an empty string here, checks nothing, so the group
            ' keeps the state it already had from the designer or from an earlier fill.
            If bas12 = "1" Then RadioButton7.Checked = True
            If bas12 = "0" Then RadioButton6.Checked = True
            ' bas104 follows the same pair pattern: "1" and "0" pick the two buttons, and any
            ' other value leaves both unchanged.
            If bas104 = "1" Then RadioButton44.Checked = True
            If bas104 = "0" Then RadioButton43.Checked = True
            ' bdis has three codes. Example: with bdis = "2" the first two tests fail and only
            ' RadioButton3 is checked; with the default AutoCheck, checking it clears its siblings
            ' in the same container.
            If bdis = "0" Then RadioButton4.Checked = True
            If bdis = "1" Then RadioButton5.Checked = True
            If bdis = "2" Then RadioButton3.Checked = True
            ' The button numbers do not follow the code order ("0" → 41, "1" → 42, "2" → 40).
            ' Check this mapping before moving or renaming a button in this group.
            If bas100 = "0" Then RadioButton41.Checked = True
            If bas100 = "1" Then RadioButton42.Checked = True
            If bas100 = "2" Then RadioButton40.Checked = True
            ' Unlike the radio groups, a check box is always written. The comparison gives False
            ' for anything but "1", so "0", an empty string or an unset String all clear it.
            ' CheckedChanged fires only when the state actually flips.
            CheckBox7.Checked = (bnscub = "1")
            CheckBox9.Checked = (bas10 = "1")
            CheckBox128.Checked = (bas94 = "1")
            CheckBox29.Checked = (bas101 = "1")
            CheckBox27.Checked = (bas103 = "1")
            CheckBox25.Checked = (bunshow = "1")
            CheckBox28.Checked = (bbashow = "1")
            CheckBox26.Checked = (bdshow = "1")
            CheckBox23.Checked = (bushow = "1")
            CheckBox11.Checked = (bsshow = "1")
            ' bas23 is another two-code pair. A value outside "0" and "1" leaves RadioButton9 and
            ' RadioButton10 untouched.
            If bas23 = "1" Then RadioButton10.Checked = True
            If bas23 = "0" Then RadioButton9.Checked = True
            CheckBox20.Checked = (fibname = "1")
            CheckBox15.Checked = (rb_not = "1")
            CheckBox72.Checked = (rbbar = "1")
            CheckBox5.Checked = (rbnscub = "1")
            ' Only the "0" code of rbdis is handled in this method. For any other value,
            ' RadioButton2 keeps whatever state it had before.
            If rbdis = "0" Then RadioButton2.Checked = True
            CheckBox40.Checked = (rbbashow = "1")
            CheckBox39.Checked = (rbpshow = "1")
            CheckBox38.Checked = (rbdshow = "1")
            CheckBox37.Checked = (rbunshow = "1")
            CheckBox36.Checked = (rbdnshow = "1")
            CheckBox35.Checked = (rbushow = "1")
            CheckBox34.Checked = (rbsshow = "1")
            ' bas543, bas13 and bas402 are each two-code pairs, with "0" picking the first button
            ' listed and "1" the second.
            If bas543 = "0" Then RadioButton87.Checked = True
            If bas543 = "1" Then RadioButton88.Checked = True
            If bas13 = "0" Then RadioButton16.Checked = True
            If bas13 = "1" Then RadioButton17.Checked = True
            If bas402 = "0" Then RadioButton65.Checked = True
            If bas402 = "1" Then RadioButton66.Checked = True
            ' From here on, the flags follow no numeric order of their variables. Each check box
            ' is tied to its variable only by its own line, so tracing a setting means searching
            ' for its variable name.
            CheckBox189.Checked = (bas380 = "1")
            CheckBox109.Checked = (snumshow = "1")
            CheckBox60.Checked = (bas513 = "1")
            CheckBox221.Checked = (bas540 = "1")
            CheckBox45.Checked = (bas25 = "1")
            CheckBox203.Checked = (bas401 = "1")
            CheckBox43.Checked = (snscub = "1")
            CheckBox219.Checked = (bas539 = "1")
            CheckBox202.Checked = (bas400 = "1")
            CheckBox107.Checked = (bas62 = "1")
            CheckBox62.Checked = (bas510 = "1")
            CheckBox235.Checked = (bas599 = "1")
            CheckBox244.Checked = (bas597 = "1")
            CheckBox245.Checked = (bas594 = "1")
            CheckBox249.Checked = (bas604 = "1")
            CheckBox250.Checked = (bas601 = "1")
            CheckBox239.Checked = (bas607 = "1")
            CheckBox237.Checked = (bas610 = "1")
            CheckBox248.Checked = (bas612 = "1")
            CheckBox243.Checked = (bas614 = "1")
            CheckBox246.Checked = (bas616 = "1")
            CheckBox236.Checked = (bas620 = "1")
            CheckBox240.Checked = (bas622 = "1")
            CheckBox253.Checked = (bas623 = "1")
            CheckBox254.Checked = (bas624 = "1")
            CheckBox251.Checked = (bas625 = "1")
            CheckBox252.Checked = (bas626 = "1")
            ' bas627 is a two-code pair: "0" checks RadioButton105 and "1" checks RadioButton106.
            If bas627 = "0" Then RadioButton105.Checked = True
            If bas627 = "1" Then RadioButton106.Checked = True
            CheckBox258.Checked = (bas629 = "1")
            CheckBox256.Checked = (bas630 = "1")
            ' bas633 has four codes. Each test compares against one exact string, so only one of
            ' these four lines can fire, and testing "3" first does not change the outcome.
            If bas633 = "3" Then RadioButton110.Checked = True
            If bas633 = "0" Then RadioButton109.Checked = True
            If bas633 = "1" Then RadioButton108.Checked = True
            If bas633 = "2" Then RadioButton107.Checked = True
            CheckBox192.Checked = (bas378 = "1")
            ' sbar is a one-to-one flag like the rest: "1" checks CheckBox56 and anything else
            ' clears it.
            CheckBox56.Checked = (sbar = "1")
            CheckBox58.Checked = (bas538 = "1")
            CheckBox187.Checked = (bas399 = "1")
            CheckBox216.Checked = (bas517 = "1")
            CheckBox99.Checked = (fidshow = "1")
            CheckBox199.Checked = (bas382 = "1")
            CheckBox198.Checked = (bas383 = "1")
            CheckBox215.Checked = (bas520 = "1")
            CheckBox100.Checked = (sdis = "1")
            CheckBox101.Checked = (bas1 = "1")
            CheckBox197.Checked = (bas386 = "1")
            CheckBox103.Checked = (bas14 = "1")
            CheckBox106.Checked = (bas528 = "1")
            CheckBox195.Checked = (bas387 = "1")
            CheckBox104.Checked = (bas17 = "1")
            CheckBox65.Checked = (bas534 = "1")
            CheckBox194.Checked = (bas391 = "1")
            CheckBox102.Checked = (bas18 = "1")
            CheckBox196.Checked = (bas388 = "1")
            CheckBox108.Checked = (bas19 = "1")
            CheckBox64.Checked = (bas532 = "1")
            CheckBox193.Checked = (bas390 = "1")
            CheckBox55.Checked = (bas20 = "1")
            CheckBox59.Checked = (bas530 = "1")
            CheckBox188.Checked = (bas389 = "1")
            CheckBox191.Checked = (bas397 = "1")
            ' bas30 is split across the method: "0" is handled here, and "1" and "2" further down.
            ' Since the codes exclude each other, only one of the three lines can fire, so the
            ' split does not change the result.
            If bas30 = "0" Then RadioButton15.Checked = True
            ' bas256, bas404 and bas255 each use the codes "1" to "3". A "0" or empty value checks
            ' none of their buttons.
            If bas256 = "1" Then RadioButton51.Checked = True
            If bas256 = "2" Then RadioButton52.Checked = True
            If bas256 = "3" Then RadioButton50.Checked = True
            If bas404 = "1" Then RadioButton63.Checked = True
            If bas404 = "2" Then RadioButton64.Checked = True
            If bas404 = "3" Then RadioButton55.Checked = True
            If bas255 = "1" Then RadioButton27.Checked = True
            If bas255 = "2" Then RadioButton49.Checked = True
            If bas255 = "3" Then RadioButton26.Checked = True
            ' bas403 uses "0" to "2" instead, unlike the three groups just above, so copying a
            ' value between these groups can select a different button or none.
            If bas403 = "0" Then RadioButton68.Checked = True
            If bas403 = "1" Then RadioButton69.Checked = True
            If bas403 = "2" Then RadioButton67.Checked = True
            ' These lines complete the bas30 group started earlier: "1" checks RadioButton14 and
            ' "2" checks RadioButton13.
            If bas30 = "1" Then RadioButton14.Checked = True
            If bas30 = "2" Then RadioButton13.Checked = True
            CheckBox205.Checked = (bas422 = "1")
            ' agent_s is read as a plain flag: only "1" checks CheckBox46.
            CheckBox46.Checked = (agent_s = "1")
            CheckBox209.Checked = (bas428 = "1")
            CheckBox47.Checked = (ssshow = "1")
            CheckBox182.Checked = (bas344 = "1")
            CheckBox211.Checked = (bas427 = "1")
            CheckBox183.Checked = (bas346 = "1")
            CheckBox49.Checked = (snshow = "1")
            CheckBox212.Checked = (bas429 = "1")
            CheckBox210.Checked = (bas421 = "1")
            CheckBox50.Checked = (sunshow = "1")
            CheckBox230.Checked = (bas545 = "1")
            CheckBox208.Checked = (bas426 = "1")
            CheckBox227.Checked = (bas546 = "1")
            CheckBox52.Checked = (spshow = "1")
            CheckBox207.Checked = (bas424 = "1")
            CheckBox206.Checked = (bas423 = "1")
            CheckBox53.Checked = (sbashow = "1")
            CheckBox217.Checked = (bas541 = "1")
            CheckBox41.Checked = (bas29 = "1")
            CheckBox218.Checked = (bas542 = "1")
            CheckBox96.Checked = (bas31 = "1")
            CheckBox21.Checked = (rsunshow = "1")
            CheckBox143.Checked = (bas663 = "1")
            ' bas790 has only "1" and "2". Any other value leaves RadioButton142 and
            ' RadioButton143 as they were.
            If bas790 = "1" Then RadioButton142.Checked = True
            If bas790 = "2" Then RadioButton143.Checked = True
            ' bas26 has seven codes: "0", "1", "2", "4", "5", "6" and "7". A value of "3", or
            ' anything else, selects none of its buttons. Example: with bas26 = "6", every test
            ' runs but only the RadioButton53 line fires.
            If bas26 = "1" Then RadioButton33.Checked = True
            If bas26 = "2" Then RadioButton34.Checked = True
            If bas26 = "4" Then RadioButton37.Checked = True
            If bas26 = "0" Then RadioButton38.Checked = True
            If bas26 = "5" Then RadioButton39.Checked = True
            If bas26 = "6" Then RadioButton53.Checked = True
            If bas26 = "7" Then RadioButton114.Checked = True
            ' bas431 takes the same codes as bas26 except "7", which checks nothing in this group.
            If bas431 = "1" Then RadioButton75.Checked = True
            If bas431 = "2" Then RadioButton74.Checked = True
            If bas431 = "4" Then RadioButton73.Checked = True
            If bas431 = "0" Then RadioButton72.Checked = True
            If bas431 = "5" Then RadioButton71.Checked = True
            If bas431 = "6" Then RadioButton70.Checked = True
            ' bas32 and bas432 are two-code pairs with "0" and "1".
            If bas32 = "0" Then RadioButton35.Checked = True
            If bas32 = "1" Then RadioButton36.Checked = True
            If bas432 = "0" Then RadioButton76.Checked = True
            If bas432 = "1" Then RadioButton77.Checked = True
            ' bas549 has four codes, "0" to "3", each tied to one of RadioButton92, 93, 97 or 98.
            If bas549 = "3" Then RadioButton98.Checked = True
            If bas549 = "0" Then RadioButton97.Checked = True
            If bas549 = "1" Then RadioButton93.Checked = True
            If bas549 = "2" Then RadioButton92.Checked = True
            ' bas348 recognises only "0", "5" and "6". Every other value leaves its three buttons
            ' unchanged.
            If bas348 = "0" Then RadioButton62.Checked = True
            If bas348 = "5" Then RadioButton61.Checked = True
            If bas348 = "6" Then RadioButton54.Checked = True
            CheckBox130.Checked = (bdnshow = "1")
            CheckBox125.Checked = (bpshow = "1")
            ' bas9 is a two-code pair: "0" checks RadioButton46 and "1" checks RadioButton45.
            If bas9 = "0" Then RadioButton46.Checked = True
            If bas9 = "1" Then RadioButton45.Checked = True
            CheckBox6.Checked = (bnumber_show = "1")
            CheckBox228.Checked = (bas573 = "1")
            CheckBox111.Checked = (bas82 = "1")
            CheckBox71.Checked = (bas4 = "1")
            CheckBox24.Checked = (bas112 = "1")
            CheckBox118.Checked = (fipshow = "1")
            CheckBox117.Checked = (sbshow = "1")
            CheckBox170.Checked = (bas664 = "1")
            ' bas166 drives three check boxes in this method: CheckBox213 here, and CheckBox263
            ' and CheckBox80 below. After a fill, these three cannot show different states.
            CheckBox213.Checked = (bas166 = "1")
            CheckBox116.Checked = (bond_note = "1")
            CheckBox114.Checked = (bas87 = "1")
            CheckBox204.Checked = (bas425 = "1")
            CheckBox113.Checked = (bas88 = "1")
            CheckBox115.Checked = (bas66 = "1")
            CheckBox112.Checked = (bas67 = "1")
            CheckBox44.Checked = (bas68 = "1")
            CheckBox10.Checked = (bas119 = "1")
            CheckBox110.Checked = (bas69 = "1")
            CheckBox30.Checked = (bas120 = "1")
            CheckBox57.Checked = (bas523 = "1")
            CheckBox138.Checked = (bas140 = "1")
            ' This is the second check box fed from bas166, the same flag as CheckBox213.
            CheckBox263.Checked = (bas166 = "1")
            CheckBox186.Checked = (bas384 = "1")
            CheckBox140.Checked = (bas141 = "1")
            CheckBox184.Checked = (bas392 = "1")
            CheckBox150.Checked = (bas247 = "1")
            CheckBox17.Checked = (bas536 = "1")
            CheckBox177.Checked = (bas393 = "1")
            CheckBox151.Checked = (bas251 = "1")
            CheckBox12.Checked = (bas515 = "1")
            CheckBox172.Checked = (bas381 = "1")
            CheckBox42.Checked = (bas770 = "1")
            CheckBox32.Checked = (bas526 = "1")
            CheckBox185.Checked = (bas385 = "1")
            CheckBox66.Checked = (bas165 = "1")
            ' This is the third check box fed from bas166.
            CheckBox80.Checked = (bas166 = "1")
            CheckBox79.Checked = (bas167 = "1")
            CheckBox2.Checked = (bas168 = "1")
            CheckBox70.Checked = (bas170 = "1")
            CheckBox3.Checked = (bas171 = "1")
            CheckBox69.Checked = (bas169 = "1")
            ' bas161 has three codes, "0" to "2", mapped in order to RadioButton21, 22 and 23.
            If bas161 = "0" Then RadioButton21.Checked = True
            If bas161 = "1" Then RadioButton22.Checked = True
            If bas161 = "2" Then RadioButton23.Checked = True
            CheckBox83.Checked = (bas192 = "1")
            CheckBox81.Checked = (bas193 = "1")
            CheckBox97.Checked = (bas194 = "1")
            CheckBox1.Checked = (bas196 = "1")
            CheckBox144.Checked = (bas197 = "1")
            CheckBox84.Checked = (bas198 = "1")
            CheckBox145.Checked = (bas199 = "1")
            CheckBox141.Checked = (bas200 = "1")
            CheckBox146.Checked = (bas201 = "1")
            CheckBox147.Checked = (bas202 = "1")
            CheckBox78.Checked = (bas203 = "1")
            CheckBox148.Checked = (bas204 = "1")
            CheckBox149.Checked = (bas238 = "1")
            CheckBox152.Checked = (bas260 = "1")
            CheckBox156.Checked = (bas265 = "1")
            CheckBox155.Checked = (bas282 = "1")
            CheckBox154.Checked = (bas289 = "1")
            CheckBox153.Checked = (bas290 = "1")
            CheckBox157.Checked = (bas332 = "1")
            CheckBox161.Checked = (bas137 = "1")
            CheckBox200.Checked = (bas474 = "1")
            ' bas21 has three codes: "1" → RadioButton95, "0" → RadioButton94 and "2" →
            ' RadioButton96.
            If bas21 = "1" Then RadioButton95.Checked = True
            If bas21 = "0" Then RadioButton94.Checked = True
            If bas21 = "2" Then RadioButton96.Checked = True
            CheckBox223.Checked = (bas476 = "1")
            CheckBox220.Checked = (bas477 = "1")
            CheckBox226.Checked = (bas478 = "1")
            CheckBox241.Checked = (bas486 = "1")
            ' bas490 and bas379 use "1" to "3", and bas240 is a "0"/"1" pair between them. An
            ' unmatched value leaves that group as it was.
            If bas490 = "1" Then RadioButton79.Checked = True
            If bas490 = "2" Then RadioButton80.Checked = True
            If bas490 = "3" Then RadioButton78.Checked = True
            If bas240 = "1" Then RadioButton82.Checked = True
            If bas240 = "0" Then RadioButton81.Checked = True
            If bas379 = "1" Then RadioButton84.Checked = True
            If bas379 = "2" Then RadioButton85.Checked = True
            If bas379 = "3" Then RadioButton83.Checked = True
            ' reselp is a two-code pair deciding between RadioButton12 ("1") and RadioButton11
            ' ("0").
            If reselp = "1" Then RadioButton12.Checked = True
            If reselp = "0" Then RadioButton11.Checked = True
            CheckBox268.Checked = (bas668 = "1")
            CheckBox267.Checked = (bas670 = "1")
            CheckBox266.Checked = (bas672 = "1")
            CheckBox265.Checked = (bas674 = "1")
            CheckBox61.Checked = (rsushow = "1")
            CheckBox201.Checked = (rsdshow = "1")
            CheckBox261.Checked = (bas650 = "1")
            CheckBox269.Checked = (bas195 = "1")
            CheckBox260.Checked = (bas646 = "1")
            CheckBox262.Checked = (bas651 = "1")
            CheckBox224.Checked = (rssshow = "1")
            ' bas632 has codes "1" to "3", with "3" going to the lowest-numbered button,
            ' RadioButton111.
            If bas632 = "1" Then RadioButton112.Checked = True
            If bas632 = "2" Then RadioButton113.Checked = True
            If bas632 = "3" Then RadioButton111.Checked = True
            CheckBox270.Checked = (bas683 = "1")
            CheckBox259.Checked = (bas686 = "1")
            CheckBox274.Checked = (bas689 = "1")
            CheckBox238.Checked = (bas692 = "1")
            CheckBox272.Checked = (bas695 = "1")
            CheckBox286.Checked = (bas779 = "1")
            CheckBox229.Checked = (bas697 = "1")
            CheckBox242.Checked = (bas699 = "1")
            CheckBox257.Checked = (bas702 = "1")
            CheckBox271.Checked = (bas704 = "1")
            CheckBox231.Checked = (bas706 = "1")
            ' bas708 and bas711 each use "1" to "3". In both, "3" maps to the lowest-numbered
            ' button of the group.
            If bas708 = "1" Then RadioButton119.Checked = True
            If bas708 = "2" Then RadioButton120.Checked = True
            If bas708 = "3" Then RadioButton118.Checked = True
            If bas711 = "1" Then RadioButton122.Checked = True
            If bas711 = "2" Then RadioButton123.Checked = True
            If bas711 = "3" Then RadioButton121.Checked = True
            CheckBox18.Checked = (bas713 = "1")
            CheckBox19.Checked = (bas714 = "1")
            CheckBox247.Checked = (bas729 = "1")
            CheckBox280.Checked = (bas760 = "1")
            CheckBox76.Checked = (bas717 = "1")
            CheckBox289.Checked = (fnumshow = "1")
            CheckBox276.Checked = (bas337 = "1")
            CheckBox4.Checked = (bas747 = "1")
            ' bas548 has codes "1" to "3", mapped in order to RadioButton115, 116 and 117.
            If bas548 = "1" Then RadioButton115.Checked = True
            If bas548 = "2" Then RadioButton116.Checked = True
            If bas548 = "3" Then RadioButton117.Checked = True
            CheckBox222.Checked = (bas595 = "1")
            CheckBox105.Checked = (bas775 = "1")
            CheckBox190.Checked = (bas776 = "1")
            CheckBox98.Checked = (bas777 = "1")
            CheckBox214.Checked = (rsnumshow = "1")
            ' sdshow is a coded choice with "1" to "3", not a check-box flag like most of the
            ' other show settings.
            If sdshow = "1" Then RadioButton86.Checked = True
            If sdshow = "2" Then RadioButton89.Checked = True
            If sdshow = "3" Then RadioButton20.Checked = True
            CheckBox48.Checked = (bas16 = "1")
            CheckBox51.Checked = (bas417 = "1")
            CheckBox233.Checked = (bas577 = "1")
            CheckBox68.Checked = (bas164 = "1")
            CheckBox225.Checked = (bas567 = "1")
            CheckBox264.Checked = (bas190 = "1")
            CheckBox232.Checked = (bas576 = "1")
            ' An empty bas582 counts as its own code. In Visual Basic an unset String also
            ' compares equal to "", so both check RadioButton101, while "1" checks RadioButton100.
            If bas582 = "" Then RadioButton101.Checked = True
            If bas582 = "1" Then RadioButton100.Checked = True
            CheckBox234.Checked = (bas583 = "1")
            ' bas585 likewise treats the empty value as a code, alongside "1" and "2".
            If bas585 = "" Then RadioButton104.Checked = True
            If bas585 = "1" Then RadioButton103.Checked = True
            If bas585 = "2" Then RadioButton102.Checked = True
            ' bas136 has codes "1" to "3", and "3" checks RadioButton1.
            If bas136 = "1" Then RadioButton137.Checked = True
            If bas136 = "2" Then RadioButton136.Checked = True
            If bas136 = "3" Then RadioButton1.Checked = True
            ' bas765 has codes "1" to "3", mapped to RadioButton140, 139 and 138.
            If bas765 = "1" Then RadioButton140.Checked = True
            If bas765 = "2" Then RadioButton139.Checked = True
            If bas765 = "3" Then RadioButton138.Checked = True
            ' Each checked list is filled by position: item i takes the variable numbered i above
            ' the list's first variable. Example: item 5 of CheckedListBox1 reads bas291 + 5 =
            ' bas296. This list needs at least 19 items; a shorter one throws at the first missing
            ' index, and the Catch ends the whole fill there.
            CheckedListBox1.SetItemChecked(0, (bas291 = "1"))
            CheckedListBox1.SetItemChecked(1, (bas292 = "1"))
            CheckedListBox1.SetItemChecked(2, (bas293 = "1"))
            CheckedListBox1.SetItemChecked(3, (bas294 = "1"))
            CheckedListBox1.SetItemChecked(4, (bas295 = "1"))
            CheckedListBox1.SetItemChecked(5, (bas296 = "1"))
            CheckedListBox1.SetItemChecked(6, (bas297 = "1"))
            CheckedListBox1.SetItemChecked(7, (bas298 = "1"))
            CheckedListBox1.SetItemChecked(8, (bas299 = "1"))
            CheckedListBox1.SetItemChecked(9, (bas300 = "1"))
            CheckedListBox1.SetItemChecked(10, (bas301 = "1"))
            CheckedListBox1.SetItemChecked(11, (bas302 = "1"))
            CheckedListBox1.SetItemChecked(12, (bas303 = "1"))
            CheckedListBox1.SetItemChecked(13, (bas304 = "1"))
            CheckedListBox1.SetItemChecked(14, (bas305 = "1"))
            CheckedListBox1.SetItemChecked(15, (bas306 = "1"))
            CheckedListBox1.SetItemChecked(16, (bas307 = "1"))
            CheckedListBox1.SetItemChecked(17, (bas308 = "1"))
            CheckedListBox1.SetItemChecked(18, (bas309 = "1"))
            ' CheckedListBox4 maps item i to bas454 + i, so item 18 reads bas472.
            CheckedListBox4.SetItemChecked(0, (bas454 = "1"))
            CheckedListBox4.SetItemChecked(1, (bas455 = "1"))
            CheckedListBox4.SetItemChecked(2, (bas456 = "1"))
            CheckedListBox4.SetItemChecked(3, (bas457 = "1"))
            CheckedListBox4.SetItemChecked(4, (bas458 = "1"))
            CheckedListBox4.SetItemChecked(5, (bas459 = "1"))
            CheckedListBox4.SetItemChecked(6, (bas460 = "1"))
            CheckedListBox4.SetItemChecked(7, (bas461 = "1"))
            CheckedListBox4.SetItemChecked(8, (bas462 = "1"))
            CheckedListBox4.SetItemChecked(9, (bas463 = "1"))
            CheckedListBox4.SetItemChecked(10, (bas464 = "1"))
            CheckedListBox4.SetItemChecked(11, (bas465 = "1"))
            CheckedListBox4.SetItemChecked(12, (bas466 = "1"))
            CheckedListBox4.SetItemChecked(13, (bas467 = "1"))
            CheckedListBox4.SetItemChecked(14, (bas468 = "1"))
            CheckedListBox4.SetItemChecked(15, (bas469 = "1"))
            CheckedListBox4.SetItemChecked(16, (bas470 = "1"))
            CheckedListBox4.SetItemChecked(17, (bas471 = "1"))
            CheckedListBox4.SetItemChecked(18, (bas472 = "1"))
            ' CheckedListBox5 maps item i to bas491 + i, from bas491 at item 0 to bas509 at item
            ' 18.
            CheckedListBox5.SetItemChecked(0, (bas491 = "1"))
            CheckedListBox5.SetItemChecked(1, (bas492 = "1"))
            CheckedListBox5.SetItemChecked(2, (bas493 = "1"))
            CheckedListBox5.SetItemChecked(3, (bas494 = "1"))
            CheckedListBox5.SetItemChecked(4, (bas495 = "1"))
            CheckedListBox5.SetItemChecked(5, (bas496 = "1"))
            CheckedListBox5.SetItemChecked(6, (bas497 = "1"))
            CheckedListBox5.SetItemChecked(7, (bas498 = "1"))
            CheckedListBox5.SetItemChecked(8, (bas499 = "1"))
            CheckedListBox5.SetItemChecked(9, (bas500 = "1"))
            CheckedListBox5.SetItemChecked(10, (bas501 = "1"))
            CheckedListBox5.SetItemChecked(11, (bas502 = "1"))
            CheckedListBox5.SetItemChecked(12, (bas503 = "1"))
            CheckedListBox5.SetItemChecked(13, (bas504 = "1"))
            CheckedListBox5.SetItemChecked(14, (bas505 = "1"))
            CheckedListBox5.SetItemChecked(15, (bas506 = "1"))
            CheckedListBox5.SetItemChecked(16, (bas507 = "1"))
            CheckedListBox5.SetItemChecked(17, (bas508 = "1"))
            CheckedListBox5.SetItemChecked(18, (bas509 = "1"))
            ' CheckedListBox2 maps item i to bas311 + i, up to bas329 at item 18.
            CheckedListBox2.SetItemChecked(0, (bas311 = "1"))
            CheckedListBox2.SetItemChecked(1, (bas312 = "1"))
            CheckedListBox2.SetItemChecked(2, (bas313 = "1"))
            CheckedListBox2.SetItemChecked(3, (bas314 = "1"))
            CheckedListBox2.SetItemChecked(4, (bas315 = "1"))
            CheckedListBox2.SetItemChecked(5, (bas316 = "1"))
            CheckedListBox2.SetItemChecked(6, (bas317 = "1"))
            CheckedListBox2.SetItemChecked(7, (bas318 = "1"))
            CheckedListBox2.SetItemChecked(8, (bas319 = "1"))
            CheckedListBox2.SetItemChecked(9, (bas320 = "1"))
            CheckedListBox2.SetItemChecked(10, (bas321 = "1"))
            CheckedListBox2.SetItemChecked(11, (bas322 = "1"))
            CheckedListBox2.SetItemChecked(12, (bas323 = "1"))
            CheckedListBox2.SetItemChecked(13, (bas324 = "1"))
            CheckedListBox2.SetItemChecked(14, (bas325 = "1"))
            CheckedListBox2.SetItemChecked(15, (bas326 = "1"))
            CheckedListBox2.SetItemChecked(16, (bas327 = "1"))
            CheckedListBox2.SetItemChecked(17, (bas328 = "1"))
            CheckedListBox2.SetItemChecked(18, (bas329 = "1"))
            ' CheckedListBox3 maps item i to bas356 + i, up to bas374 at item 18.
            CheckedListBox3.SetItemChecked(0, (bas356 = "1"))
            CheckedListBox3.SetItemChecked(1, (bas357 = "1"))
            CheckedListBox3.SetItemChecked(2, (bas358 = "1"))
            CheckedListBox3.SetItemChecked(3, (bas359 = "1"))
            CheckedListBox3.SetItemChecked(4, (bas360 = "1"))
            CheckedListBox3.SetItemChecked(5, (bas361 = "1"))
            CheckedListBox3.SetItemChecked(6, (bas362 = "1"))
            CheckedListBox3.SetItemChecked(7, (bas363 = "1"))
            CheckedListBox3.SetItemChecked(8, (bas364 = "1"))
            CheckedListBox3.SetItemChecked(9, (bas365 = "1"))
            CheckedListBox3.SetItemChecked(10, (bas366 = "1"))
            CheckedListBox3.SetItemChecked(11, (bas367 = "1"))
            CheckedListBox3.SetItemChecked(12, (bas368 = "1"))
            CheckedListBox3.SetItemChecked(13, (bas369 = "1"))
            CheckedListBox3.SetItemChecked(14, (bas370 = "1"))
            CheckedListBox3.SetItemChecked(15, (bas371 = "1"))
            CheckedListBox3.SetItemChecked(16, (bas372 = "1"))
            CheckedListBox3.SetItemChecked(17, (bas373 = "1"))
            CheckedListBox3.SetItemChecked(18, (bas374 = "1"))
            ' CheckedListBox6 fills only ten items, so it needs at least 10 entries. Item 9 reads
            ' bas552 + 9 = bas561.
            CheckedListBox6.SetItemChecked(0, (bas552 = "1"))
            CheckedListBox6.SetItemChecked(1, (bas553 = "1"))
            CheckedListBox6.SetItemChecked(2, (bas554 = "1"))
            CheckedListBox6.SetItemChecked(3, (bas555 = "1"))
            CheckedListBox6.SetItemChecked(4, (bas556 = "1"))
            CheckedListBox6.SetItemChecked(5, (bas557 = "1"))
            CheckedListBox6.SetItemChecked(6, (bas558 = "1"))
            CheckedListBox6.SetItemChecked(7, (bas559 = "1"))
            CheckedListBox6.SetItemChecked(8, (bas560 = "1"))
            CheckedListBox6.SetItemChecked(9, (bas561 = "1"))
            ' CheckedListBox7 also fills ten items, mapping item i to bas636 + i.
            CheckedListBox7.SetItemChecked(0, (bas636 = "1"))
            CheckedListBox7.SetItemChecked(1, (bas637 = "1"))
            CheckedListBox7.SetItemChecked(2, (bas638 = "1"))
            CheckedListBox7.SetItemChecked(3, (bas639 = "1"))
            CheckedListBox7.SetItemChecked(4, (bas640 = "1"))
            CheckedListBox7.SetItemChecked(5, (bas641 = "1"))
            CheckedListBox7.SetItemChecked(6, (bas642 = "1"))
            CheckedListBox7.SetItemChecked(7, (bas643 = "1"))
            CheckedListBox7.SetItemChecked(8, (bas644 = "1"))
            CheckedListBox7.SetItemChecked(9, (bas645 = "1"))
            ' bas11 is a two-code pair: "0" checks RadioButton24 and "1" checks RadioButton25.
            If bas11 = "0" Then RadioButton24.Checked = True
            If bas11 = "1" Then RadioButton25.Checked = True
            CheckBox77.Checked = (finshow = "1")
            CheckBox13.Checked = (fnscub = "1")
            CheckBox14.Checked = (bas5 = "1")
            CheckBox16.Checked = (bas8 = "1")
            CheckBox74.Checked = (fibashow = "1")
            CheckBox22.Checked = (fidnshow = "1")
            CheckBox31.Checked = (fiunshow = "1")
            CheckBox176.Checked = (bas340 = "1")
            CheckBox180.Checked = (bas345 = "1")
            CheckBox179.Checked = (bas343 = "1")
            CheckBox178.Checked = (bas341 = "1")
            CheckBox169.Checked = (bas261 = "1")
            CheckBox168.Checked = (bas264 = "1")
            CheckBox167.Checked = (bas283 = "1")
            CheckBox165.Checked = (bas284 = "1")
            CheckBox166.Checked = (bas285 = "1")
            CheckBox158.Checked = (bas286 = "1")
            CheckBox163.Checked = (bas287 = "1")
            CheckBox164.Checked = (bas288 = "1")
            CheckBox162.Checked = (bas257 = "1")
            CheckBox159.Checked = (bas259 = "1")
            CheckBox73.Checked = (bbar = "1")
            CheckBox133.Checked = (bas108 = "1")
            CheckBox134.Checked = (bas105 = "1")
            CheckBox132.Checked = (bas107 = "1")
            CheckBox131.Checked = (bas109 = "1")
            CheckBox129.Checked = (bas110 = "1")
            CheckBox85.Checked = (bas6 = "1")
            CheckBox135.Checked = (bas106 = "1")
            CheckBox127.Checked = (bas96 = "1")
            CheckBox126.Checked = (bas113 = "1")
            CheckBox124.Checked = (bas114 = "1")
            CheckBox122.Checked = (bas115 = "1")
            CheckBox136.Checked = (bas134 = "1")
            CheckBox33.Checked = (bas132 = "1")
            CheckBox119.Checked = (bas111 = "1")
            CheckBox175.Checked = (bas342 = "1")
            CheckBox121.Checked = (bas116 = "1")
            CheckBox123.Checked = (bas117 = "1")
            CheckBox120.Checked = (bas118 = "1")
            CheckBox160.Checked = (bas331 = "1")
            CheckBox173.Checked = (bas333 = "1")
            CheckBox174.Checked = (bas334 = "1")
            CheckBox171.Checked = (bas335 = "1")
            CheckBox181.Checked = (bas339 = "1")
            CheckBox8.Checked = (bas138 = "1")
            CheckBox139.Checked = (bas142 = "1")
            ' bas98, bas336 and bas338 are the last radio groups. Each is a "0"/"1" pair.
            If bas98 = "0" Then RadioButton47.Checked = True
            If bas98 = "1" Then RadioButton48.Checked = True
            If bas336 = "0" Then RadioButton56.Checked = True
            If bas336 = "1" Then RadioButton57.Checked = True
            If bas338 = "0" Then RadioButton59.Checked = True
            If bas338 = "1" Then RadioButton60.Checked = True
            ' Free-text settings go straight into Text with no conversion or check, so a numeric
            ' setting shows exactly the string that was loaded. An unset variable leaves the box
            ' empty, because a TextBox treats a null Text as empty.
            TextBox145.Text = bas347
            TextBox146.Text = bas349
            TextBox144.Text = bas267
            TextBox143.Text = bas270
            TextBox142.Text = bas271
            TextBox141.Text = bas274
            TextBox140.Text = bas275
            TextBox138.Text = bas276
            TextBox137.Text = bas278
            TextBox139.Text = bas279
            TextBox76.Text = bas99
            TextBox78.Text = bas135
            TextBox75.Text = bas133
            TextBox81.Text = bas145
            ' Combo boxes are filled through Text, not SelectedIndex, so what they show comes from
            ' the stored string rather than from a position in the list.
            ComboBox28.Text = bas92
            TextBox200.Text = bas621
            TextBox207.Text = bas603
            TextBox206.Text = bas605
            TextBox203.Text = bas608
            TextBox215.Text = bas628
            ComboBox61.Text = bas634
            ComboBox62.Text = bas635
            TextBox190.Text = bas512
            TextBox37.Text = bas50
            TextBox164.Text = bas434
            TextBox4.Text = bas516
            TextBox126.Text = bas252
            TextBox147.Text = bas436
            TextBox45.Text = bas43
            TextBox180.Text = bas514
            TextBox156.Text = bas435
            TextBox189.Text = bas518
            TextBox38.Text = bas51
            TextBox163.Text = bas437
            TextBox98.Text = bas147
            TextBox90.Text = bas148
            TextBox2.Text = bas149
            TextBox24.Text = bas152
            TextBox6.Text = bas153
            TextBox3.Text = bas154
            TextBox187.Text = bas522
            TextBox39.Text = bas52
            TextBox162.Text = bas438
            TextBox40.Text = bas53
            TextBox161.Text = bas441
            TextBox160.Text = bas442
            TextBox41.Text = bas54
            TextBox185.Text = bas529
            TextBox250.Text = bas771
            TextBox42.Text = bas55
            TextBox183.Text = bas535
            TextBox159.Text = bas447
            TextBox43.Text = bas56
            TextBox158.Text = bas443
            TextBox44.Text = bas57
            TextBox181.Text = bas533
            TextBox157.Text = bas446
            TextBox177.Text = bas531
            TextBox48.Text = bas58
            TextBox153.Text = bas445
            TextBox46.Text = bas59
            TextBox179.Text = bas519
            TextBox155.Text = bas394
            TextBox47.Text = bas60
            TextBox178.Text = bas521
            TextBox154.Text = bas395
            ' fiushow goes into a text box as a string, not into a check box like the other show
            ' settings.
            TextBox244.Text = fiushow
            TextBox33.Text = sdnshow
            TextBox165.Text = bas430
            TextBox166.Text = bas420
            TextBox32.Text = sbname
            TextBox193.Text = bas544
            ComboBox46.Text = bas407
            ComboBox23.Text = bas61
            ComboBox40.Text = bas354
            ComboBox3.Text = bas253
            ComboBox27.Text = bas254
            ComboBox38.Text = bas350
            ComboBox1.Text = bas245
            ComboBox19.Text = bas550
            ComboBox44.Text = bas452
            ComboBox37.Text = bas352
            ComboBox2.Text = bas246
            ComboBox39.Text = bas405
            ComboBox32.Text = bas189
            ComboBox26.Text = bas44
            ComboBox69.Text = s_not
            TextBox62.Text = bbname
            TextBox61.Text = bnshow
            TextBox60.Text = bas71
            TextBox74.Text = bas121
            TextBox52.Text = bas72
            TextBox66.Text = bas122
            TextBox59.Text = bas73
            TextBox73.Text = bas123
            TextBox58.Text = bas74
            TextBox72.Text = bas124
            TextBox57.Text = bas75
            TextBox71.Text = bas125
            TextBox56.Text = bas76
            TextBox70.Text = bas126
            TextBox55.Text = bas77
            TextBox69.Text = bas127
            TextBox54.Text = bas78
            TextBox68.Text = bas128
            TextBox53.Text = bas79
            TextBox67.Text = bas129
            TextBox49.Text = bas80
            TextBox63.Text = bas130
            TextBox51.Text = bas83
            ' bas45 and bas47 each fill two text boxes (TextBox170 and TextBox221, and TextBox217
            ' and TextBox220), so each pair shows one value after a fill.
            TextBox170.Text = bas45
            TextBox217.Text = bas47
            TextBox221.Text = bas45
            TextBox220.Text = bas47
            TextBox101.Text = bas665
            ' bas180 fills TextBox111 here and TextBox218 and TextBox87 below. bas174 likewise
            ' feeds TextBox219, TextBox94 and TextBox168.
            TextBox111.Text = bas180
            TextBox50.Text = bas81
            TextBox65.Text = bas131
            TextBox64.Text = bas97
            ComboBox45.Text = bas409
            ' bas41 feeds both ComboBox65 and ComboBox25, so the two show the same text after a
            ' fill.
            ComboBox65.Text = bas41
            ComboBox25.Text = bas41
            ComboBox24.Text = bas64
            TextBox80.Text = bas144
            TextBox219.Text = bas174
            TextBox176.Text = bas525
            TextBox152.Text = bas439
            TextBox125.Text = bas248
            TextBox5.Text = bas537
            TextBox148.Text = bas449
            TextBox14.Text = bas527
            TextBox150.Text = bas440
            TextBox82.Text = bas146
            TextBox149.Text = bas448
            TextBox79.Text = bas143
            TextBox218.Text = bas180
            TextBox172.Text = bas524
            TextBox151.Text = bas396
            TextBox95.Text = bas172
            TextBox88.Text = bas173
            TextBox94.Text = bas174
            TextBox93.Text = bas175
            TextBox84.Text = bas176
            TextBox91.Text = bas177
            TextBox89.Text = bas178
            TextBox85.Text = bas179
            TextBox87.Text = bas180
            TextBox86.Text = bas181
            TextBox83.Text = bas182
            TextBox112.Text = bas205
            TextBox100.Text = bas206
            TextBox34.Text = bas207
            TextBox110.Text = bas208
            TextBox92.Text = bas209
            TextBox25.Text = bas210
            TextBox109.Text = bas211
            TextBox97.Text = bas212
            TextBox105.Text = bas213
            TextBox99.Text = bas214
            TextBox113.Text = bas215
            TextBox96.Text = bas216
            TextBox123.Text = bas239
            TextBox122.Text = bas217
            TextBox114.Text = bas218
            TextBox115.Text = bas219
            TextBox116.Text = bas220
            TextBox117.Text = bas221
            ' bas222 to bas225 go into TextBox121 down to TextBox118, the reverse of their
            ' numbering. Keep this in mind when matching boxes to settings.
            TextBox118.Text = bas225
            TextBox119.Text = bas224
            TextBox120.Text = bas223
            TextBox121.Text = bas222
            TextBox127.Text = bas269
            TextBox132.Text = bas272
            TextBox130.Text = bas273
            TextBox133.Text = bas277
            TextBox129.Text = bas280
            TextBox128.Text = bas281
            TextBox135.Text = bas262
            TextBox134.Text = bas263
            TextBox131.Text = bas266
            TextBox167.Text = bas475
            TextBox192.Text = bas479
            TextBox184.Text = bas480
            TextBox188.Text = bas481
            ComboBox55.Text = bas483
            ComboBox56.Text = bas484
            ComboBox36.Text = bas485
            TextBox194.Text = bas489
            TextBox238.Text = bas684
            TextBox242.Text = bas687
            TextBox234.Text = bas690
            TextBox229.Text = bas693
            TextBox231.Text = bas700
            TextBox240.Text = bas685
            TextBox235.Text = bas688
            TextBox239.Text = bas691
            TextBox230.Text = bas694
            TextBox237.Text = bas696
            TextBox274.Text = bas780
            TextBox227.Text = bas698
            TextBox233.Text = bas701
            TextBox232.Text = bas703
            TextBox236.Text = bas705
            TextBox228.Text = bas707
            TextBox241.Text = bas709
            TextBox243.Text = bas712
            TextBox168.Text = bas174
            TextBox275.Text = rbbname
            ComboBox50.Text = bas488
            ComboBox51.Text = bas778
            ComboBox13.Text = bas681
            TextBox225.Text = bas669
            TextBox224.Text = bas671
            TextBox223.Text = bas673
            TextBox222.Text = bas675
            TextBox186.Text = m_sdis_r
            TextBox191.Text = m_tran_rs
            TextBox196.Text = rs_not
            TextBox195.Text = f_not
            TextBox197.Text = sushow
            ComboBox54.Text = reselbox
            ' ComboBox59 gets its Text from bas414 here. The price table below reads its Items
            ' list, not this text, so the two do not affect each other.
            ComboBox59.Text = bas414
            ComboBox14.Text = bas563
            ComboBox52.Text = bas739
            TextBox198.Text = bas568
            TextBox216.Text = bas37
            TextBox35.Text = bas38
            TextBox36.Text = bas656
            TextBox252.Text = bas657
            ' The four payment combos take dpayp, dpayw, drepayp and repayw as plain text, like
            ' the other combo settings.
            ComboBox6.Text = dpayp
            ComboBox5.Text = dpayw
            ComboBox10.Text = drepayp
            ComboBox8.Text = repayw
            ComboBox42.Text = bas351
            ComboBox11.Text = selp
            ComboBox53.Text = bas551
            ComboBox63.Text = bas772
            ComboBox48.Text = bas453
            ComboBox34.Text = bas187
            ComboBox21.Text = bas35
            ComboBox22.Text = bas36
            ComboBox43.Text = bas353
            ComboBox15.Text = selw
            ComboBox49.Text = bas406
            ComboBox35.Text = bas188
            ComboBox9.Text = bas2
            ' The six rows Label7 reads back: an order type of ComboBox59 and its default price (bas754 to bas759).
            DataGridView7.Rows.Clear()
            ' Collecting the six prices in order lets the loop pair them by index: prices(n) is
            ' bas754 + n. Example: n = 2 gives the third row, ComboBox59.Items(2) with bas756.
            Dim prices() As String = {bas754, bas755, bas756, bas757, bas758, bas759}
            ' The loop is fixed at six rows. The grid was cleared just before, so a second call
            ' rebuilds the table instead of adding another six rows.
            For n As Integer = 0 To 5
                ' Rows.Add with two values fills the first two cells of a new row. ComboBox59 must
                ' hold at least six items; with fewer, Items(n) throws and the rows already added
                ' stay in the grid.
                DataGridView7.Rows.Add(ComboBox59.Items(n), prices(n))
            Next
        Catch ex As Exception
            ' The error is only shown, not passed on, so the caller carries on with a partly
            ' filled page and gets no sign that the fill stopped.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5425")
        Finally
            ' This runs after success and failure alike, so the change handlers gated on nfff
            ' return to normal. Without it, an error above would leave them silenced.
            nfff = "0"
        End Try
    End Sub
End Class
