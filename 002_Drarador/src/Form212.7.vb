' Saves an edited user account from the form through one method that works in a fixed order. It
' writes an audit row with Insert_record_user, reads the form's controls into variables it does
' not declare, calls update_record, and then calls update_record9 against basics, basics1 and
' basics2. Checkboxes become "1" or "0", radio pairs become "1" or 2, and a few combo and text
' boxes pass their text. Controls reach the stored values only through update_record's positional
' argument list, so the checkbox-to-variable blocks and that list must stay in step. The audit
' entry carries old_nmv, while the update_record9 rows are matched on nmv.
Partial Public Class Form212
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Collects every field and permission switch on the form into shared variables, writes them in
    ''' one update_record call, then copies the ComboBox2 choice into the defaults rows. Everything
    ''' runs inside one Try, so a failure at any step shows its message and skips the steps after
    ''' it. Steps already done, such as the audit entry, are not undone.
    ''' </summary>
    Sub updatee()
        ' The Try opens before the audit insert, so an exception there stops the method before any
        ' control is read, and nothing is saved. The audit call reads Now separately for the date
        ' and for each time string. An insert running across midnight can therefore pair one day's
        ' date with the next day's "12:00 AM" and "00:00".
        Try
            ' The audit entry is written before anything is read or saved, so it exists even when
            ' the update below fails. Both old_nmv and the new trimmed name from TextBox1 go into
            ' it. "hh:mm tt" gives 12-hour time with the current culture's AM/PM designator, and
            ' "HH:mm" gives 24-hour time, so 14:05 is logged as "02:05 PM" and "14:05". In .NET
            ' format strings the "/" in "yyyy/MM/dd" becomes the current culture's date separator,
            ' and the year follows that culture's calendar, so the stored date text depends on
            ' machine settings.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "تعديل", "ٍUpdate", "إدارة المستخدمين", "Manage Users", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", old_nmv, "", TextBox1.Text.Trim, "", "", "", "", "")

            ' Name and password are trimmed, so leading or trailing spaces typed into TextBox1 or
            ' TextBox3 never reach the stored record.
            uname = TextBox1.Text.Trim
            upass = TextBox3.Text.Trim
            ' udate is the text Label5 shows, not a date value, so it is stored in whatever form
            ' the label holds.
            udate = Label5.Text.Trim
            ' The rank is whatever text DomainUpDown1 displays, not a position in its item list.
            ' An editable spinner can therefore store text the user typed, and an empty one stores
            ' "". update_record takes urank late in its list, right after ubayp, not beside the
            ' name and password.
            urank = DomainUpDown1.Text.Trim
            ' uc47 and uc49 keep the combo text untrimmed. uc49 is stored even when empty, though
            ' the defaults rows below are only touched when ComboBox2 has text.
            uc47 = ComboBox1.Text
            uc49 = ComboBox2.Text
            ' The status code depends on an exact match with one of the three ComboBox4 texts,
            ' mapped to "1", "2" and "3" in the order tested. Any other text, including empty,
            ' leaves uc190 with the value it already held, so changing an item's wording means
            ' that status is no longer saved.
            If ComboBox4.Text = "نشط" Then
                uc190 = "1"
            ElseIf ComboBox4.Text = "مجمد" Then
                uc190 = "2"
            ElseIf ComboBox4.Text = "مستقيل" Then
                uc190 = "3"
            End If

            ' Each checkbox becomes "1" when checked and "0" otherwise. Every switch is therefore
            ' written explicitly, and an unchecked box clears a permission granted earlier. ucda
            ' is read here, far from ucds, ucdu and ucdd further down, but update_record receives
            ' them side by side.
            If CheckBox157.Checked = True Then
                ucda = "1"
            Else
                ucda = "0"
            End If
            ' Two-way choices store 1 or 2. uc59 has no Else, so when neither RadioButton3 nor
            ' RadioButton4 is checked it keeps the value it held before this call.
            If RadioButton3.Checked = True Then
                ' In this pair the lower-numbered radio, RadioButton3, gives "1" and RadioButton4
                ' gives 2. Most radio pairs further down work the other way round. The If tests
                ' RadioButton3 first, so it decides the value whenever it is checked.
                uc59 = "1"
            ElseIf RadioButton4.Checked = True Then
                ' The 2 in these ElseIf branches is a numeric literal, while the other branch
                ' assigns the string "1". Every radio pair in the method follows this pattern.
                ' What is stored therefore depends on how Visual Basic converts 2 to the type of
                ' the receiving variable.
                uc59 = 2
            End If
            ' Control numbers don't follow variable order, so these blocks are the only record of
            ' which control feeds which stored flag. Renaming or renumbering a control in the
            ' designer has to keep these pairings.
            If CheckBox3.Checked = True Then
                ' CheckBox3 to CheckBox7 feed the uacount flags in rising order, with the suffixes
                ' s, a, u, d and p. Every five-member family in this method uses those five
                ' suffixes. update_record receives each family's flags in that suffix order, even
                ' where the family's checkboxes are read here in a different order.
                uacounts = "1"
            Else
                uacounts = "0"
            End If
            If CheckBox4.Checked = True Then
                uacounta = "1"
            Else
                uacounta = "0"
            End If
            If CheckBox5.Checked = True Then
                uacountu = "1"
            Else
                uacountu = "0"
            End If
            If CheckBox6.Checked = True Then
                uacountd = "1"
            Else
                uacountd = "0"
            End If
            If CheckBox7.Checked = True Then
                uacountp = "1"
            Else
                uacountp = "0"
            End If
            ' Unlike the other two-way choices, uc173 falls back to "1" when neither radio is
            ' checked, so it never carries over a value from an earlier call.
            If RadioButton27.Checked = True Then
                ' As with uc59, the lower-numbered RadioButton27 maps to "1". With the Else
                ' fallback, uc173 becomes 2 only when RadioButton28 is checked and RadioButton27
                ' is not. Any other state, including both cleared, stores "1".
                uc173 = "1"
            ElseIf RadioButton28.Checked = True Then
                uc173 = 2
            Else
                uc173 = "1"
            End If
            If CheckBox8.Checked = True Then
                ' The umat flags come from CheckBox8 to CheckBox12 in rising order and follow the
                ' uacount flags directly in update_record. So CheckBox3 to CheckBox12 fill the
                ' first ten flag slots after ugs without a gap.
                umats = "1"
            Else
                umats = "0"
            End If
            If CheckBox9.Checked = True Then
                umata = "1"
            Else
                umata = "0"
            End If
            If CheckBox10.Checked = True Then
                umatu = "1"
            Else
                umatu = "0"
            End If
            If CheckBox11.Checked = True Then
                umatd = "1"
            Else
                umatd = "0"
            End If
            If CheckBox12.Checked = True Then
                umatp = "1"
            Else
                umatp = "0"
            End If
            ' Numbers run downward here: CheckBox17 feeds uemps and CheckBox13 feeds uempp. The
            ' same descending pattern repeats in several groups below, for example CheckBox22 to
            ' CheckBox18 and CheckBox42 to CheckBox38.
            If CheckBox17.Checked = True Then
                uemps = "1"
            Else
                uemps = "0"
            End If
            If CheckBox16.Checked = True Then
                uempa = "1"
            Else
                uempa = "0"
            End If
            If CheckBox15.Checked = True Then
                uempu = "1"
            Else
                uempu = "0"
            End If
            If CheckBox14.Checked = True Then
                uempd = "1"
            Else
                uempd = "0"
            End If
            If CheckBox13.Checked = True Then
                uempp = "1"
            Else
                uempp = "0"
            End If
            ' uaddr is read after uemp here, but update_record receives uacount, umat, uaddr and
            ' only then uemp. Moving these blocks changes nothing. Swapping uaddr and uemp in the
            ' call, however, would put the CheckBox18 to CheckBox22 states into the slots that now
            ' hold CheckBox13 to CheckBox17.
            If CheckBox22.Checked = True Then
                uaddrs = "1"
            Else
                uaddrs = "0"
            End If
            If CheckBox21.Checked = True Then
                uaddra = "1"
            Else
                uaddra = "0"
            End If
            If CheckBox20.Checked = True Then
                uaddru = "1"
            Else
                uaddru = "0"
            End If
            If CheckBox19.Checked = True Then
                uaddrd = "1"
            Else
                uaddrd = "0"
            End If
            If CheckBox18.Checked = True Then
                uaddrp = "1"
            Else
                uaddrp = "0"
            End If
            ' uc50 to uc54 come from CheckBox134, 135 and 136, then 138 before 137. The swap is in
            ' the control numbers, not in the flag order.
            If CheckBox134.Checked = True Then
                uc50 = "1"
            Else
                uc50 = "0"
            End If
            If CheckBox135.Checked = True Then
                uc51 = "1"
            Else
                uc51 = "0"
            End If
            If CheckBox136.Checked = True Then
                uc52 = "1"
            Else
                uc52 = "0"
            End If
            If CheckBox138.Checked = True Then
                uc53 = "1"
            Else
                uc53 = "0"
            End If
            If CheckBox137.Checked = True Then
                uc54 = "1"
            Else
                uc54 = "0"
            End If
            ' ucbos and ucbop sit between uc54 and uc55 here, but update_record receives them with
            ' the other uc-prefixed letter flags, well before the numbered ones.
            If CheckBox165.Checked = True Then
                ucbos = "1"
            Else
                ucbos = "0"
            End If
            If CheckBox171.Checked = True Then
                ' ucbop takes CheckBox171, six numbers above ucbos's CheckBox165. The boxes
                ' between them, CheckBox166 to CheckBox170, feed the ucs flags much further down.
                ' update_record receives ucbos and ucbop together, just after ucsp.
                ucbop = "1"
            Else
                ucbop = "0"
            End If
            If CheckBox139.Checked = True Then
                uc55 = "1"
            Else
                uc55 = "0"
            End If
            If CheckBox140.Checked = True Then
                uc56 = "1"
            Else
                uc56 = "0"
            End If
            If CheckBox141.Checked = True Then
                uc57 = "1"
            Else
                uc57 = "0"
            End If
            If CheckBox142.Checked = True Then
                uc58 = "1"
            Else
                uc58 = "0"
            End If
            ' The higher-numbered radio gives "1" and the lower one gives 2. uc102 has no fallback
            ' and keeps its previous value if neither RadioButton6 nor RadioButton5 is checked.
            ' The same holds for uc103, uc104, uc113, uc134, uc148 to uc153 and uc179.
            If RadioButton6.Checked = True Then
                uc102 = "1"
            ElseIf RadioButton5.Checked = True Then
                uc102 = 2
            End If
            If CheckBox147.Checked = True Then
                ' These six blocks split the run CheckBox143 to CheckBox148 over two stretches of
                ' uc numbers. CheckBox147 gives uc60 and CheckBox143 gives uc61, while
                ' CheckBox148, 146, 145 and 144 give uc43, uc40, uc41 and uc42. In the call, uc40
                ' to uc43 land between uc39 and uc44, far from uc60 and uc61.
                uc60 = "1"
            Else
                uc60 = "0"
            End If
            If CheckBox148.Checked = True Then
                uc43 = "1"
            Else
                uc43 = "0"
            End If
            If CheckBox146.Checked = True Then
                uc40 = "1"
            Else
                uc40 = "0"
            End If
            If CheckBox145.Checked = True Then
                uc41 = "1"
            Else
                uc41 = "0"
            End If
            If CheckBox144.Checked = True Then
                uc42 = "1"
            Else
                uc42 = "0"
            End If
            If CheckBox143.Checked = True Then
                uc61 = "1"
            Else
                uc61 = "0"
            End If
            If CheckBox42.Checked = True Then
                ' usell is the first family passed after uemp in update_record, followed by ubuy,
                ' uresell and urebuy in that order. Here those three are read far apart: ubuy
                ' after uc67, uresell after uc66 and urebuy after ucba. Their reading order is
                ' therefore no guide to their slots.
                usells = "1"
            Else
                usells = "0"
            End If
            If CheckBox41.Checked = True Then
                usella = "1"
            Else
                usella = "0"
            End If
            If CheckBox40.Checked = True Then
                usellu = "1"
            Else
                usellu = "0"
            End If
            If CheckBox39.Checked = True Then
                uselld = "1"
            Else
                uselld = "0"
            End If
            If CheckBox38.Checked = True Then
                usellp = "1"
            Else
                usellp = "0"
            End If
            If CheckBox162.Checked = True Then
                ' The ucb flags are read at five separate points, from CheckBox162, 163, 164, 161
                ' and 160, giving ucbs, ucbu, ucba, ucbd and ucbp in that reading order.
                ' update_record lists them as ucbs, ucba, ucbu, ucbd, ucbp. So ucba comes from
                ' CheckBox164 and ucbu from CheckBox163, crossed relative to the suffix order.
                ucbs = "1"
            Else
                ucbs = "0"
            End If
            If CheckBox211.Checked = True Then
                ' uc39 comes from CheckBox211 and is read here, between the ucbs and uc1 blocks.
                ' In the call it sits in numbered order between uc38 and uc40.
                uc39 = "1"
            Else
                uc39 = "0"
            End If
            If CheckBox175.Checked = True Then
                ' uc1 to uc5 come from CheckBox175 to CheckBox179, with both numbers rising
                ' together: uc(n) reads CheckBox(n + 174), so uc3 is CheckBox177. uc1 is the first
                ' numbered argument after ucpr1p in update_record.
                uc1 = "1"
            Else
                uc1 = "0"
            End If
            If CheckBox176.Checked = True Then
                uc2 = "1"
            Else
                uc2 = "0"
            End If
            If CheckBox177.Checked = True Then
                uc3 = "1"
            Else
                uc3 = "0"
            End If
            If CheckBox178.Checked = True Then
                uc4 = "1"
            Else
                uc4 = "0"
            End If
            If CheckBox179.Checked = True Then
                uc5 = "1"
            Else
                uc5 = "0"
            End If
            If CheckBox149.Checked = True Then
                ' uc62 to uc66 follow the same rising pattern with CheckBox149 to CheckBox153, so
                ' uc(n) reads CheckBox(n + 87). For example, uc64 is CheckBox151.
                uc62 = "1"
            Else
                uc62 = "0"
            End If
            If CheckBox150.Checked = True Then
                uc63 = "1"
            Else
                uc63 = "0"
            End If
            If CheckBox151.Checked = True Then
                uc64 = "1"
            Else
                uc64 = "0"
            End If
            If CheckBox152.Checked = True Then
                uc65 = "1"
            Else
                uc65 = "0"
            End If
            If CheckBox153.Checked = True Then
                uc66 = "1"
            Else
                uc66 = "0"
            End If
            If CheckBox32.Checked = True Then
                ' uresell reads CheckBox32 down to CheckBox28. These are the five boxes just below
                ' the ubuy family's CheckBox33 to CheckBox37 and just above urebuy's CheckBox23 to
                ' CheckBox27.
                uresells = "1"
            Else
                uresells = "0"
            End If
            If CheckBox31.Checked = True Then
                uresella = "1"
            Else
                uresella = "0"
            End If
            If CheckBox30.Checked = True Then
                uresellu = "1"
            Else
                uresellu = "0"
            End If
            If CheckBox29.Checked = True Then
                ureselld = "1"
            Else
                ureselld = "0"
            End If
            If CheckBox28.Checked = True Then
                uresellp = "1"
            Else
                uresellp = "0"
            End If
            If CheckBox163.Checked = True Then
                ucbu = "1"
            Else
                ucbu = "0"
            End If
            ' uc7, uc8 and uc6 come from CheckBox193, 192 and 191 in that order, so uc6 is fed by
            ' the third control of the group, not the first.
            If CheckBox193.Checked = True Then
                uc7 = "1"
            Else
                uc7 = "0"
            End If
            If CheckBox192.Checked = True Then
                uc8 = "1"
            Else
                uc8 = "0"
            End If
            If CheckBox191.Checked = True Then
                uc6 = "1"
            Else
                uc6 = "0"
            End If
            If CheckBox190.Checked = True Then
                uc9 = "1"
            Else
                uc9 = "0"
            End If
            If CheckBox189.Checked = True Then
                uc10 = "1"
            Else
                uc10 = "0"
            End If
            If CheckBox155.Checked = True Then
                ' uc67 comes from CheckBox155 on its own. Its neighbours, CheckBox154 and
                ' CheckBox156, feed uc136 and ucds, which are read much later.
                uc67 = "1"
            Else
                uc67 = "0"
            End If
            If CheckBox37.Checked = True Then
                ' ubuy reads CheckBox37 down to CheckBox33. update_record places it after usell
                ' and before uresell, although here it is read after both.
                ubuys = "1"
            Else
                ubuys = "0"
            End If
            If CheckBox36.Checked = True Then
                ubuya = "1"
            Else
                ubuya = "0"
            End If
            If CheckBox35.Checked = True Then
                ubuyu = "1"
            Else
                ubuyu = "0"
            End If
            If CheckBox34.Checked = True Then
                ubuyd = "1"
            Else
                ubuyd = "0"
            End If
            If CheckBox33.Checked = True Then
                ubuyp = "1"
            Else
                ubuyp = "0"
            End If
            If CheckBox164.Checked = True Then
                ucba = "1"
            Else
                ucba = "0"
            End If
            If CheckBox27.Checked = True Then
                urebuys = "1"
            Else
                urebuys = "0"
            End If
            If CheckBox26.Checked = True Then
                urebuya = "1"
            Else
                urebuya = "0"
            End If
            If CheckBox25.Checked = True Then
                urebuyu = "1"
            Else
                urebuyu = "0"
            End If
            If CheckBox24.Checked = True Then
                urebuyd = "1"
            Else
                urebuyd = "0"
            End If
            If CheckBox23.Checked = True Then
                urebuyp = "1"
            Else
                urebuyp = "0"
            End If
            If CheckBox161.Checked = True Then
                ' ucbd, and ucbp below it, complete the ucb family from CheckBox161 and
                ' CheckBox160. The two lowest boxes of that run thus give the last two suffixes.
                ucbd = "1"
            Else
                ucbd = "0"
            End If
            If CheckBox166.Checked = True Then
                ' The ucs flags take CheckBox166, 168, 170, 169 and 167 for s, a, u, d and p, so
                ' none of the five follows control order. Matching a stored ucs flag to its box
                ' needs this list rather than counting along the controls.
                ucss = "1"
            Else
                ucss = "0"
            End If
            If CheckBox168.Checked = True Then
                ucsa = "1"
            Else
                ucsa = "0"
            End If
            If CheckBox170.Checked = True Then
                ucsu = "1"
            Else
                ucsu = "0"
            End If
            If CheckBox169.Checked = True Then
                ucsd = "1"
            Else
                ucsd = "0"
            End If
            If CheckBox167.Checked = True Then
                ucsp = "1"
            Else
                ucsp = "0"
            End If
            If CheckBox47.Checked = True Then
                ' ufirst reads CheckBox47 down to CheckBox43. From CheckBox13 to CheckBox77, the
                ' boxes form thirteen gap-free families of five, each read downward: uemp, uaddr,
                ' urebuy, uresell, ubuy, usell, ufirst, udaily, ubal, upay, uget, ubond and
                ' ufbond.
                ufirsts = "1"
            Else
                ufirsts = "0"
            End If
            If CheckBox46.Checked = True Then
                ufirsta = "1"
            Else
                ufirsta = "0"
            End If
            If CheckBox45.Checked = True Then
                ufirstu = "1"
            Else
                ufirstu = "0"
            End If
            If CheckBox44.Checked = True Then
                ufirstd = "1"
            Else
                ufirstd = "0"
            End If
            If CheckBox43.Checked = True Then
                ufirstp = "1"
            Else
                ufirstp = "0"
            End If
            If CheckBox160.Checked = True Then
                ' ucbp comes from CheckBox160, the lowest box of the ucb run.
                ucbp = "1"
            Else
                ucbp = "0"
            End If
            ' uc68 to uc72 come from CheckBox212, 213, 215, 217 and 218. Those numbers have gaps,
            ' so the boxes in between feed other flags elsewhere.
            If CheckBox212.Checked = True Then
                uc68 = "1"
            Else
                uc68 = "0"
            End If
            If CheckBox213.Checked = True Then
                uc69 = "1"
            Else
                uc69 = "0"
            End If
            If CheckBox215.Checked = True Then
                uc70 = "1"
            Else
                uc70 = "0"
            End If
            If CheckBox217.Checked = True Then
                uc71 = "1"
            Else
                uc71 = "0"
            End If
            If CheckBox218.Checked = True Then
                uc72 = "1"
            Else
                uc72 = "0"
            End If
            If CheckBox223.Checked = True Then
                ' uc73 to uc77 read CheckBox223 down to CheckBox219, the boxes just above the uc68
                ' to uc72 run. So CheckBox212 to CheckBox223 feed uc68 to uc77, apart from the
                ' gaps at 214 and 216.
                uc73 = "1"
            Else
                uc73 = "0"
            End If
            If CheckBox222.Checked = True Then
                uc74 = "1"
            Else
                uc74 = "0"
            End If
            If CheckBox221.Checked = True Then
                uc75 = "1"
            Else
                uc75 = "0"
            End If
            If CheckBox220.Checked = True Then
                uc76 = "1"
            Else
                uc76 = "0"
            End If
            If CheckBox219.Checked = True Then
                uc77 = "1"
            Else
                uc77 = "0"
            End If
            If CheckBox188.Checked = True Then
                ' uc16 to uc19 read CheckBox188 down to CheckBox185, but uc20 jumps to
                ' CheckBox174. The boxes in between, 175 to 184, feed uc1 to uc5 and uc11 to uc15.
                uc16 = "1"
            Else
                uc16 = "0"
            End If
            If CheckBox187.Checked = True Then
                uc17 = "1"
            Else
                uc17 = "0"
            End If
            If CheckBox186.Checked = True Then
                uc18 = "1"
            Else
                uc18 = "0"
            End If
            If CheckBox185.Checked = True Then
                uc19 = "1"
            Else
                uc19 = "0"
            End If
            If CheckBox174.Checked = True Then
                uc20 = "1"
            Else
                uc20 = "0"
            End If
            If CheckBox228.Checked = True Then
                ' CheckBox224 to CheckBox228 feed uc79, uc46, uc45, uc44 and uc78 respectively.
                ' The run is thus split between uc44 to uc46 and the uc78 and uc79 pair, which
                ' land in two separate places in update_record.
                uc78 = "1"
            Else
                uc78 = "0"
            End If
            If CheckBox227.Checked = True Then
                uc44 = "1"
            Else
                uc44 = "0"
            End If
            If CheckBox226.Checked = True Then
                uc45 = "1"
            Else
                uc45 = "0"
            End If
            If CheckBox225.Checked = True Then
                uc46 = "1"
            Else
                uc46 = "0"
            End If
            If CheckBox224.Checked = True Then
                uc79 = "1"
            Else
                uc79 = "0"
            End If
            If CheckBox233.Checked = True Then
                ' uc80 to uc84 read CheckBox233 down to CheckBox229, so uc(n) reads CheckBox(313 −
                ' n). For example, uc82 is CheckBox231.
                uc80 = "1"
            Else
                uc80 = "0"
            End If
            If CheckBox232.Checked = True Then
                uc81 = "1"
            Else
                uc81 = "0"
            End If
            If CheckBox231.Checked = True Then
                uc82 = "1"
            Else
                uc82 = "0"
            End If
            If CheckBox230.Checked = True Then
                uc83 = "1"
            Else
                uc83 = "0"
            End If
            If CheckBox229.Checked = True Then
                uc84 = "1"
            Else
                uc84 = "0"
            End If
            If RadioButton8.Checked = True Then
                uc103 = "1"
            ElseIf RadioButton7.Checked = True Then
                uc103 = 2
            End If
            If CheckBox72.Checked = True Then
                ' ubond, ufbond, uget and upay are read in that order. update_record, however,
                ' receives ubond, uget, upay, ubal and udaily first, and ufbond only after udaily.
                ' ufbond is the last of the CheckBox13 to CheckBox77 families in the call.
                ubonds = "1"
            Else
                ubonds = "0"
            End If
            If CheckBox71.Checked = True Then
                ubonda = "1"
            Else
                ubonda = "0"
            End If
            If CheckBox70.Checked = True Then
                ubondu = "1"
            Else
                ubondu = "0"
            End If
            If CheckBox69.Checked = True Then
                ubondd = "1"
            Else
                ubondd = "0"
            End If
            If CheckBox68.Checked = True Then
                ubondp = "1"
            Else
                ubondp = "0"
            End If
            If CheckBox77.Checked = True Then
                ufbonds = "1"
            Else
                ufbonds = "0"
            End If
            If CheckBox76.Checked = True Then
                ufbonda = "1"
            Else
                ufbonda = "0"
            End If
            If CheckBox75.Checked = True Then
                ufbondu = "1"
            Else
                ufbondu = "0"
            End If
            If CheckBox74.Checked = True Then
                ufbondd = "1"
            Else
                ufbondd = "0"
            End If
            If CheckBox73.Checked = True Then
                ufbondp = "1"
            Else
                ufbondp = "0"
            End If
            If CheckBox67.Checked = True Then
                ugets = "1"
            Else
                ugets = "0"
            End If
            If CheckBox66.Checked = True Then
                ugeta = "1"
            Else
                ugeta = "0"
            End If
            If CheckBox65.Checked = True Then
                ugetu = "1"
            Else
                ugetu = "0"
            End If
            If CheckBox64.Checked = True Then
                ugetd = "1"
            Else
                ugetd = "0"
            End If
            If CheckBox63.Checked = True Then
                ugetp = "1"
            Else
                ugetp = "0"
            End If
            If CheckBox62.Checked = True Then
                upays = "1"
            Else
                upays = "0"
            End If
            If CheckBox61.Checked = True Then
                upaya = "1"
            Else
                upaya = "0"
            End If
            If CheckBox60.Checked = True Then
                upayu = "1"
            Else
                upayu = "0"
            End If
            If CheckBox59.Checked = True Then
                upayd = "1"
            Else
                upayd = "0"
            End If
            If CheckBox58.Checked = True Then
                upayp = "1"
            Else
                upayp = "0"
            End If
            If CheckBox52.Checked = True Then
                ' udaily reads CheckBox52 down to CheckBox48. In update_record it follows ubal,
                ' which is read after it here.
                udailys = "1"
            Else
                udailys = "0"
            End If
            If CheckBox51.Checked = True Then
                udailya = "1"
            Else
                udailya = "0"
            End If
            If CheckBox50.Checked = True Then
                udailyu = "1"
            Else
                udailyu = "0"
            End If
            If CheckBox49.Checked = True Then
                udailyd = "1"
            Else
                udailyd = "0"
            End If
            If CheckBox49.Checked = True Then
                udailyd = "1"
            Else
                udailyd = "0"
            End If
            If CheckBox48.Checked = True Then
                udailyp = "1"
            Else
                udailyp = "0"
            End If
            If CheckBox57.Checked = True Then
                ubals = "1"
            Else
                ubals = "0"
            End If
            If CheckBox56.Checked = True Then
                ubala = "1"
            Else
                ubala = "0"
            End If
            If CheckBox55.Checked = True Then
                ubalu = "1"
            Else
                ubalu = "0"
            End If
            If CheckBox54.Checked = True Then
                ubald = "1"
            Else
                ubald = "0"
            End If
            If CheckBox53.Checked = True Then
                ubalp = "1"
            Else
                ubalp = "0"
            End If
            If CheckBox234.Checked = True Then
                ' uc85 to uc100 come from CheckBox234 to CheckBox249 in one rising run of sixteen,
                ' so uc(n) reads CheckBox(n + 149); uc90 is CheckBox239. uc101 breaks the pattern,
                ' taking CheckBox253 rather than the next box, CheckBox250.
                uc85 = "1"
            Else
                uc85 = "0"
            End If
            If CheckBox235.Checked = True Then
                uc86 = "1"
            Else
                uc86 = "0"
            End If
            If CheckBox236.Checked = True Then
                uc87 = "1"
            Else
                uc87 = "0"
            End If
            If CheckBox237.Checked = True Then
                uc88 = "1"
            Else
                uc88 = "0"
            End If
            If CheckBox238.Checked = True Then
                uc89 = "1"
            Else
                uc89 = "0"
            End If
            If CheckBox239.Checked = True Then
                uc90 = "1"
            Else
                uc90 = "0"
            End If
            If CheckBox240.Checked = True Then
                uc91 = "1"
            Else
                uc91 = "0"
            End If
            If CheckBox241.Checked = True Then
                uc92 = "1"
            Else
                uc92 = "0"
            End If
            If CheckBox242.Checked = True Then
                uc93 = "1"
            Else
                uc93 = "0"
            End If
            If CheckBox243.Checked = True Then
                uc94 = "1"
            Else
                uc94 = "0"
            End If
            If CheckBox244.Checked = True Then
                uc95 = "1"
            Else
                uc95 = "0"
            End If
            If CheckBox245.Checked = True Then
                uc96 = "1"
            Else
                uc96 = "0"
            End If
            If CheckBox246.Checked = True Then
                uc97 = "1"
            Else
                uc97 = "0"
            End If
            If CheckBox247.Checked = True Then
                uc98 = "1"
            Else
                uc98 = "0"
            End If
            If CheckBox248.Checked = True Then
                uc99 = "1"
            Else
                uc99 = "0"
            End If
            If CheckBox249.Checked = True Then
                uc100 = "1"
            Else
                uc100 = "0"
            End If
            If CheckBox253.Checked = True Then
                uc101 = "1"
            Else
                uc101 = "0"
            End If
            If RadioButton10.Checked = True Then
                uc104 = "1"
            ElseIf RadioButton9.Checked = True Then
                uc104 = 2
            End If
            If CheckBox256.Checked = True Then
                ' uc105 to uc107 read CheckBox256 down to CheckBox254, and uc108 and uc109 read
                ' CheckBox252 and CheckBox251. CheckBox253, between them, is already used for
                ' uc101.
                uc105 = "1"
            Else
                uc105 = "0"
            End If
            If CheckBox255.Checked = True Then
                uc106 = "1"
            Else
                uc106 = "0"
            End If
            If CheckBox254.Checked = True Then
                uc107 = "1"
            Else
                uc107 = "0"
            End If
            If CheckBox252.Checked = True Then
                uc108 = "1"
            Else
                uc108 = "0"
            End If
            If CheckBox251.Checked = True Then
                uc109 = "1"
            Else
                uc109 = "0"
            End If
            If CheckBox329.Checked = True Then
                ' uc191 to uc195 read CheckBox329 down to CheckBox325. They are read before uc180
                ' to uc189, but in update_record they follow uc190. The ComboBox4 status code
                ' therefore sits between uc189 and uc191.
                uc191 = "1"
            Else
                uc191 = "0"
            End If
            If CheckBox328.Checked = True Then
                uc192 = "1"
            Else
                uc192 = "0"
            End If
            If CheckBox327.Checked = True Then
                uc193 = "1"
            Else
                uc193 = "0"
            End If
            If CheckBox326.Checked = True Then
                uc194 = "1"
            Else
                uc194 = "0"
            End If
            If CheckBox325.Checked = True Then
                uc195 = "1"
            Else
                uc195 = "0"
            End If
            If CheckBox184.Checked = True Then
                ' uc11 to uc15 read CheckBox184 down to CheckBox180, so uc(n) reads CheckBox(195 −
                ' n). For example, uc13 is CheckBox182.
                uc11 = "1"
            Else
                uc11 = "0"
            End If
            If CheckBox183.Checked = True Then
                uc12 = "1"
            Else
                uc12 = "0"
            End If
            If CheckBox182.Checked = True Then
                uc13 = "1"
            Else
                uc13 = "0"
            End If
            If CheckBox181.Checked = True Then
                uc14 = "1"
            Else
                uc14 = "0"
            End If
            If CheckBox180.Checked = True Then
                uc15 = "1"
            Else
                uc15 = "0"
            End If
            If CheckBox305.Checked = True Then
                ' uc110 and uc111 come from CheckBox305 and CheckBox301, which are not neighbours.
                ' CheckBox303 and CheckBox304, between them, feed utradp and uc157.
                uc110 = "1"
            Else
                uc110 = "0"
            End If
            If CheckBox301.Checked = True Then
                uc111 = "1"
            Else
                uc111 = "0"
            End If
            ' uc32 to uc35 are read before uc21 to uc31, and uc36 to uc38 are scattered further
            ' down. Reading order has no effect on storage; only the argument order in
            ' update_record does.
            If CheckBox209.Checked = True Then
                uc32 = "1"
            Else
                uc32 = "0"
            End If
            If CheckBox208.Checked = True Then
                uc33 = "1"
            Else
                uc33 = "0"
            End If
            If CheckBox207.Checked = True Then
                uc34 = "1"
            Else
                uc34 = "0"
            End If
            If CheckBox206.Checked = True Then
                uc35 = "1"
            Else
                uc35 = "0"
            End If
            If CheckBox216.Checked = True Then
                ' uc112 takes CheckBox216, one of the two gaps in the uc68 to uc72 run. The other
                ' gap, CheckBox214, feeds uc37 further down.
                uc112 = "1"
            Else
                uc112 = "0"
            End If
            If CheckBox198.Checked = True Then
                ' uc21 to uc25 read CheckBox198 down to CheckBox194, and uc27 to uc31 read
                ' CheckBox203 down to CheckBox199. uc26 takes CheckBox204, at the top of the
                ' second run. For example, uc29 reads CheckBox201.
                uc21 = "1"
            Else
                uc21 = "0"
            End If
            If CheckBox197.Checked = True Then
                uc22 = "1"
            Else
                uc22 = "0"
            End If
            If CheckBox196.Checked = True Then
                uc23 = "1"
            Else
                uc23 = "0"
            End If
            If CheckBox195.Checked = True Then
                uc24 = "1"
            Else
                uc24 = "0"
            End If
            If CheckBox194.Checked = True Then
                uc25 = "1"
            Else
                uc25 = "0"
            End If
            If CheckBox204.Checked = True Then
                uc26 = "1"
            Else
                uc26 = "0"
            End If
            If CheckBox210.Checked = True Then
                ' uc38 comes from CheckBox210 and is read here, between uc26 and uc27. With uc36
                ' from CheckBox205 and uc37 from CheckBox214, the three are spread over
                ' CheckBox205 to CheckBox214, although they sit together in the call.
                uc38 = "1"
            Else
                uc38 = "0"
            End If
            If CheckBox203.Checked = True Then
                uc27 = "1"
            Else
                uc27 = "0"
            End If
            If CheckBox202.Checked = True Then
                uc28 = "1"
            Else
                uc28 = "0"
            End If
            If CheckBox201.Checked = True Then
                uc29 = "1"
            Else
                uc29 = "0"
            End If
            If CheckBox200.Checked = True Then
                uc30 = "1"
            Else
                uc30 = "0"
            End If
            If CheckBox199.Checked = True Then
                uc31 = "1"
            Else
                uc31 = "0"
            End If
            If CheckBox205.Checked = True Then
                uc36 = "1"
            Else
                uc36 = "0"
            End If
            If CheckBox214.Checked = True Then
                uc37 = "1"
            Else
                uc37 = "0"
            End If
            If RadioButton12.Checked = True Then
                uc113 = "1"
            ElseIf RadioButton11.Checked = True Then
                uc113 = 2
            End If
            If CheckBox159.Checked = True Then
                ' The ucd flags come from CheckBox156 to CheckBox159 plus TextBox4. ucda is
                ' CheckBox157 and is read at the top; ucdu is CheckBox159; ucdd is CheckBox158;
                ' ucds is CheckBox156 and is read near the end. uc159, from CheckBox306, is read
                ' between ucdu and ucdd but has no link to them in the call.
                ucdu = "1"
            Else
                ucdu = "0"
            End If
            If CheckBox306.Checked = True Then
                uc159 = "1"
            Else
                uc159 = "0"
            End If
            If CheckBox158.Checked = True Then
                ucdd = "1"
            Else
                ucdd = "0"
            End If
            ' An all-blank TextBox4 is stored as an empty string; any other text is stored
            ' trimmed.
            If TextBox4.Text.Trim = "" Then
                ucdp = ""
            Else
                ucdp = TextBox4.Text.Trim
            End If
            If CheckBox101.Checked = True Then
                ' For the two-member families, the s flag usually comes from the higher box of an
                ' adjacent pair and the p flag from the lower, as with utbs from CheckBox101 and
                ' utbp from CheckBox100. Exceptions include uball (CheckBox111 and CheckBox98),
                ' uover (CheckBox267 then 268) and utrad (CheckBox300 then 303).
                utbs = "1"
            Else
                utbs = "0"
            End If
            If CheckBox100.Checked = True Then
                utbp = "1"
            Else
                utbp = "0"
            End If
            If CheckBox107.Checked = True Then
                ' uashow and ubshow come from CheckBox107/106 and CheckBox109/108. update_record
                ' takes ubshow first, then uashow, uscal, uage and utb, starting straight after
                ' ufbondp.
                uashows = "1"
            Else
                uashows = "0"
            End If
            If CheckBox106.Checked = True Then
                uashowp = "1"
            Else
                uashowp = "0"
            End If
            If CheckBox258.Checked = True Then
                ' In uc114 to uc119 the pairs give their higher box the lower uc number:
                ' CheckBox258 gives uc114 and CheckBox257 gives uc115, then 260/259 and 262/261
                ' follow. uc120 to uc123 repeat this with 264/263 and 266/265.
                uc114 = "1"
            Else
                uc114 = "0"
            End If
            If CheckBox257.Checked = True Then
                uc115 = "1"
            Else
                uc115 = "0"
            End If
            If CheckBox260.Checked = True Then
                uc116 = "1"
            Else
                uc116 = "0"
            End If
            If CheckBox259.Checked = True Then
                uc117 = "1"
            Else
                uc117 = "0"
            End If
            If CheckBox262.Checked = True Then
                uc118 = "1"
            Else
                uc118 = "0"
            End If
            If CheckBox261.Checked = True Then
                uc119 = "1"
            Else
                uc119 = "0"
            End If
            If CheckBox119.Checked = True Then
                ' udbook comes from CheckBox119 and CheckBox118 and is passed immediately after
                ' urank in update_record. It is followed by ubprof and umprof, which are read
                ' further down from CheckBox123 to CheckBox120.
                udbooks = "1"
            Else
                udbooks = "0"
            End If
            If CheckBox118.Checked = True Then
                udbookp = "1"
            Else
                udbookp = "0"
            End If
            If CheckBox109.Checked = True Then
                ubshows = "1"
            Else
                ubshows = "0"
            End If
            If CheckBox108.Checked = True Then
                ubshowp = "1"
            Else
                ubshowp = "0"
            End If
            If CheckBox105.Checked = True Then
                uscals = "1"
            Else
                uscals = "0"
            End If
            If CheckBox104.Checked = True Then
                uscalp = "1"
            Else
                uscalp = "0"
            End If
            If CheckBox264.Checked = True Then
                uc120 = "1"
            Else
                uc120 = "0"
            End If
            If CheckBox263.Checked = True Then
                uc121 = "1"
            Else
                uc121 = "0"
            End If
            If CheckBox266.Checked = True Then
                uc122 = "1"
            Else
                uc122 = "0"
            End If
            If CheckBox265.Checked = True Then
                uc123 = "1"
            Else
                uc123 = "0"
            End If
            ' The umpro pair comes from CheckBox95 and 94, and the ummov pair from CheckBox97 and
            ' 96, so the two groups are crossed relative to their control numbers.
            If CheckBox95.Checked = True Then
                umpros = "1"
            Else
                umpros = "0"
            End If
            If CheckBox94.Checked = True Then
                umprop = "1"
            Else
                umprop = "0"
            End If
            If CheckBox97.Checked = True Then
                ummovs = "1"
            Else
                ummovs = "0"
            End If
            If CheckBox96.Checked = True Then
                ummovp = "1"
            Else
                ummovp = "0"
            End If
            If CheckBox103.Checked = True Then
                uages = "1"
            Else
                uages = "0"
            End If
            If CheckBox102.Checked = True Then
                uagep = "1"
            Else
                uagep = "0"
            End If
            ' uballs and uballp come from CheckBox111 and CheckBox98, which are not neighbouring
            ' controls.
            If CheckBox111.Checked = True Then
                uballs = "1"
            Else
                uballs = "0"
            End If
            If CheckBox98.Checked = True Then
                uballp = "1"
            Else
                uballp = "0"
            End If
            If CheckBox267.Checked = True Then
                ' CheckBox267 and CheckBox268 sit between the boxes for uc120 to uc123 (263 to
                ' 266) and those for uc128 and uc129 (271 and 272). In the call, uover sits
                ' between uball and uminv.
                uovers = "1"
            Else
                uovers = "0"
            End If
            If CheckBox268.Checked = True Then
                uoverp = "1"
            Else
                uoverp = "0"
            End If
            ' uc124 to uc133 come in pairs from CheckBox287/288, 283/284, 271/272, 275/276 and
            ' 279/280. Each pair is consecutive, but the pairs are not in control order.
            If CheckBox287.Checked = True Then
                uc124 = "1"
            Else
                uc124 = "0"
            End If
            If CheckBox288.Checked = True Then
                uc125 = "1"
            Else
                uc125 = "0"
            End If
            If CheckBox283.Checked = True Then
                uc126 = "1"
            Else
                uc126 = "0"
            End If
            If CheckBox284.Checked = True Then
                uc127 = "1"
            Else
                uc127 = "0"
            End If
            If CheckBox271.Checked = True Then
                uc128 = "1"
            Else
                uc128 = "0"
            End If
            If CheckBox272.Checked = True Then
                uc129 = "1"
            Else
                uc129 = "0"
            End If
            If CheckBox275.Checked = True Then
                uc130 = "1"
            Else
                uc130 = "0"
            End If
            If CheckBox276.Checked = True Then
                uc131 = "1"
            Else
                uc131 = "0"
            End If
            If CheckBox279.Checked = True Then
                uc132 = "1"
            Else
                uc132 = "0"
            End If
            If CheckBox280.Checked = True Then
                uc133 = "1"
            Else
                uc133 = "0"
            End If
            If CheckBox313.Checked = True Then
                uc178 = "1"
            Else
                uc178 = "0"
            End If
            ' uc172 takes the ComboBox5 text untrimmed, and it can be empty.
            uc172 = ComboBox5.Text
            If RadioButton14.Checked = True Then
                uc134 = "1"
            ElseIf RadioButton13.Checked = True Then
                uc134 = 2
            End If
            If CheckBox79.Checked = True Then
                ' uminv comes from CheckBox79 and CheckBox78, just above the ufbond family's
                ' CheckBox73 to CheckBox77. It is passed right after uover and before umstill.
                uminvs = "1"
            Else
                uminvs = "0"
            End If
            If CheckBox78.Checked = True Then
                uminvp = "1"
            Else
                uminvp = "0"
            End If
            ' uc135 is the ComboBox3 text untrimmed; an empty box stores "".
            If ComboBox3.Text = "" Then
                uc135 = ""
            Else
                uc135 = ComboBox3.Text
            End If
            If CheckBox154.Checked = True Then
                ' uc136 comes from CheckBox154, the box below uc67's CheckBox155. The call places
                ' it right after uc135, so a text value and a checkbox flag sit side by side in
                ' the numbered run.
                uc136 = "1"
            Else
                uc136 = "0"
            End If
            If CheckBox83.Checked = True Then
                ' umatmov is read here, ahead of umstill, umover, umshort, ummprof, ummmov and
                ' ucdraw. update_record, however, takes umstill, umshort, ummprof, umatmov,
                ' ucdraw, umover and ummmov in that order. Each of these pairs comes from adjacent
                ' boxes between CheckBox80 and CheckBox93, with the higher box going to s.
                umatmovs = "1"
            Else
                umatmovs = "0"
            End If
            If CheckBox82.Checked = True Then
                umatmovp = "1"
            Else
                umatmovp = "0"
            End If
            If CheckBox310.Checked = True Then
                ' uc174 to uc177 come from CheckBox310, 309, 312 and 311, so each pair gives its
                ' higher box the lower uc number. uc178, above, takes CheckBox313, the next box
                ' up.
                uc174 = "1"
            Else
                uc174 = "0"
            End If
            If CheckBox309.Checked = True Then
                uc175 = "1"
            Else
                uc175 = "0"
            End If
            If CheckBox312.Checked = True Then
                uc176 = "1"
            Else
                uc176 = "0"
            End If
            If CheckBox311.Checked = True Then
                uc177 = "1"
            Else
                uc177 = "0"
            End If

            If CheckBox286.Checked = True Then
                ' uc137 takes CheckBox286. CheckBox285, beside it, feeds uc158 much later, while
                ' CheckBox283 and CheckBox284 go to uc126 and uc127.
                uc137 = "1"
            Else
                uc137 = "0"
            End If
            If CheckBox127.Checked = True Then
                ' uplist, from CheckBox127 and CheckBox126, is passed late among the letter-named
                ' flags, right after utrad and before the ucd family.
                uplists = "1"
            Else
                uplists = "0"
            End If
            If CheckBox126.Checked = True Then
                uplistp = "1"
            Else
                uplistp = "0"
            End If
            If CheckBox93.Checked = True Then
                umstills = "1"
            Else
                umstills = "0"
            End If
            If CheckBox92.Checked = True Then
                umstillp = "1"
            Else
                umstillp = "0"
            End If
            If CheckBox81.Checked = True Then
                umovers = "1"
            Else
                umovers = "0"
            End If
            If CheckBox80.Checked = True Then
                umoverp = "1"
            Else
                umoverp = "0"
            End If
            If CheckBox85.Checked = True Then
                umshorts = "1"
            Else
                umshorts = "0"
            End If
            If CheckBox84.Checked = True Then
                umshortp = "1"
            Else
                umshortp = "0"
            End If
            If CheckBox91.Checked = True Then
                ummprofs = "1"
            Else
                ummprofs = "0"
            End If
            If CheckBox90.Checked = True Then
                ummprofp = "1"
            Else
                ummprofp = "0"
            End If
            If CheckBox89.Checked = True Then
                ummmovs = "1"
            Else
                ummmovs = "0"
            End If
            If CheckBox88.Checked = True Then
                ummmovp = "1"
            Else
                ummmovp = "0"
            End If
            If CheckBox87.Checked = True Then
                ucdraws = "1"
            Else
                ucdraws = "0"
            End If
            If CheckBox86.Checked = True Then
                ucdrawp = "1"
            Else
                ucdrawp = "0"
            End If
            If CheckBox291.Checked = True Then
                ' uc138 to uc143 rise with CheckBox291 to CheckBox296, so uc(n) reads CheckBox(n +
                ' 153); uc140 is CheckBox293. uc146 and uc147, below, take CheckBox298 and
                ' CheckBox297, higher box first.
                uc138 = "1"
            Else
                uc138 = "0"
            End If
            If CheckBox292.Checked = True Then
                uc139 = "1"
            Else
                uc139 = "0"
            End If
            If CheckBox293.Checked = True Then
                uc140 = "1"
            Else
                uc140 = "0"
            End If
            If CheckBox294.Checked = True Then
                uc141 = "1"
            Else
                uc141 = "0"
            End If
            If CheckBox295.Checked = True Then
                uc142 = "1"
            Else
                uc142 = "0"
            End If
            If CheckBox296.Checked = True Then
                uc143 = "1"
            Else
                uc143 = "0"
            End If
            If CheckBox123.Checked = True Then
                ubprofs = "1"
            Else
                ubprofs = "0"
            End If
            If CheckBox122.Checked = True Then
                ubprofp = "1"
            Else
                ubprofp = "0"
            End If
            If CheckBox121.Checked = True Then
                umprofs = "1"
            Else
                umprofs = "0"
            End If
            If CheckBox120.Checked = True Then
                umprofp = "1"
            Else
                umprofp = "0"
            End If
            If CheckBox173.Checked = True Then
                ' The ucpr flags cross over: CheckBox173 gives ucprp, CheckBox172 ucpr1s,
                ' CheckBox125 ucpr1p and CheckBox124 ucprs. update_record lists them as ucprs,
                ' ucprp, ucpr1s, ucpr1p, just before uc1. As a result, ucprs and ucprp come from
                ' boxes 49 numbers apart.
                ucprp = "1"
            Else
                ucprp = "0"
            End If
            If CheckBox172.Checked = True Then
                ucpr1s = "1"
            Else
                ucpr1s = "0"
            End If
            If CheckBox125.Checked = True Then
                ucpr1p = "1"
            Else
                ucpr1p = "0"
            End If
            If CheckBox124.Checked = True Then
                ucprs = "1"
            Else
                ucprs = "0"
            End If
            If CheckBox298.Checked = True Then
                uc146 = "1"
            Else
                uc146 = "0"
            End If
            If CheckBox297.Checked = True Then
                uc147 = "1"
            Else
                uc147 = "0"
            End If
            If CheckBox308.Checked = True Then
                ' uc157 to uc161 come from scattered boxes. uc157 is from CheckBox304 and uc158
                ' from CheckBox285. uc159 is from CheckBox306, read earlier beside the ucd blocks.
                ' uc160 is from CheckBox308 and uc161 from CheckBox307.
                uc160 = "1"
            Else
                uc160 = "0"
            End If
            If CheckBox307.Checked = True Then
                uc161 = "1"
            Else
                uc161 = "0"
            End If
            If CheckBox304.Checked = True Then
                uc157 = "1"
            Else
                uc157 = "0"
            End If
            If CheckBox285.Checked = True Then
                uc158 = "1"
            Else
                uc158 = "0"
            End If

            ' In each pair the higher-numbered radio gives "1": RadioButton22 feeds uc148 with "1"
            ' and RadioButton21 gives 2.
            If RadioButton22.Checked = True Then
                uc148 = "1"
            ElseIf RadioButton21.Checked = True Then
                uc148 = 2
            End If
            If RadioButton20.Checked = True Then
                ' The radio pairs for uc148 to uc153 are not in radio-number order. uc148 uses
                ' RadioButton21/22, uc149 uses 19/20, uc150 uses 23/24, uc151 uses 25/26, uc152
                ' uses 15/16 and uc153 uses 17/18.
                uc149 = "1"
            ElseIf RadioButton19.Checked = True Then
                uc149 = 2
            End If
            If RadioButton24.Checked = True Then
                uc150 = "1"
            ElseIf RadioButton23.Checked = True Then
                uc150 = 2
            End If
            If RadioButton26.Checked = True Then
                uc151 = "1"
            ElseIf RadioButton25.Checked = True Then
                uc151 = 2
            End If
            If RadioButton16.Checked = True Then
                uc152 = "1"
            ElseIf RadioButton15.Checked = True Then
                uc152 = 2
            End If
            If CheckBox117.Checked = True Then
                ' ubalance, uprof and ubay come from CheckBox117 down to CheckBox112 in three
                ' adjacent pairs. They are passed together in that order as the last letter-named
                ' flags before urank.
                ubalances = "1"
            Else
                ubalances = "0"
            End If
            If CheckBox116.Checked = True Then
                ubalancep = "1"
            Else
                ubalancep = "0"
            End If
            If CheckBox115.Checked = True Then
                uprofs = "1"
            Else
                uprofs = "0"
            End If
            If CheckBox114.Checked = True Then
                uprofp = "1"
            Else
                uprofp = "0"
            End If
            If CheckBox113.Checked = True Then
                ubays = "1"
            Else
                ubays = "0"
            End If
            If CheckBox112.Checked = True Then
                ubayp = "1"
            Else
                ubayp = "0"
            End If
            If RadioButton18.Checked = True Then
                uc153 = "1"
            ElseIf RadioButton17.Checked = True Then
                uc153 = 2
            End If
            If CheckBox299.Checked = True Then
                ' uc154 comes from CheckBox299, one below utrads's CheckBox300.
                uc154 = "1"
            Else
                uc154 = "0"
            End If
            ' upchang and ugs are read late, from CheckBox1 and CheckBox2, but are passed near the
            ' front of update_record, just after the password and date.
            If CheckBox1.Checked = True Then
                upchang = "1"
            Else
                upchang = "0"
            End If
            If CheckBox300.Checked = True Then
                ' utrad takes CheckBox300 for s and CheckBox303 for p, three numbers apart.
                ' CheckBox301, between them, feeds uc111.
                utrads = "1"
            Else
                utrads = "0"
            End If
            If CheckBox303.Checked = True Then
                utradp = "1"
            Else
                utradp = "0"
            End If
            If CheckBox156.Checked = True Then
                ' ucds, from CheckBox156, is the last ucd flag read, though update_record lists it
                ' first in that family.
                ucds = "1"
            Else
                ucds = "0"
            End If
            If CheckBox2.Checked = True Then
                ugs = "1"
            Else
                ugs = "0"
            End If
            If CheckBox99.Checked = True Then
                ' uc155 and uc156 come from CheckBox99 and CheckBox110. These two boxes lie inside
                ' the CheckBox98 to CheckBox127 range, which otherwise feeds the two-member
                ' families.
                uc155 = "1"
            Else
                uc155 = "0"
            End If
            If CheckBox110.Checked = True Then
                uc156 = "1"
            Else
                uc156 = "0"
            End If
            If RadioButton30.Checked = True Then
                uc179 = "1"
            ElseIf RadioButton29.Checked = True Then
                uc179 = 2
            End If
            If CheckBox319.Checked = True Then
                ' uc180 to uc184 read CheckBox319 down to CheckBox315, so uc(n) reads CheckBox(499
                ' − n). For example, uc182 is CheckBox317.
                uc180 = "1"
            Else
                uc180 = "0"
            End If
            If CheckBox318.Checked = True Then
                uc181 = "1"
            Else
                uc181 = "0"
            End If
            If CheckBox317.Checked = True Then
                uc182 = "1"
            Else
                uc182 = "0"
            End If
            If CheckBox316.Checked = True Then
                uc183 = "1"
            Else
                uc183 = "0"
            End If
            If CheckBox315.Checked = True Then
                uc184 = "1"
            Else
                uc184 = "0"
            End If

            If CheckBox324.Checked = True Then
                ' uc185 to uc188 read CheckBox324 down to CheckBox321, continuing the downward
                ' pattern one group higher.
                uc185 = "1"
            Else
                uc185 = "0"
            End If
            If CheckBox323.Checked = True Then
                uc186 = "1"
            Else
                uc186 = "0"
            End If
            If CheckBox322.Checked = True Then
                uc187 = "1"
            Else
                uc187 = "0"
            End If
            If CheckBox321.Checked = True Then
                uc188 = "1"
            Else
                uc188 = "0"
            End If

            ' uc189 takes CheckBox320, which sits between the two downward runs above. CheckBox315
            ' to CheckBox324 thus fill uc180 to uc189, with 320 read last.
            If CheckBox320.Checked = True Then
                uc189 = "1"
            Else
                uc189 = "0"
            End If

            ' Arguments are positional, so their order has to match update_record's parameter list
            ' exactly. A shifted entry hands every later value to the wrong parameter. Variables
            ' this method never assigns, such as uc48, uc144, uc145, uc162 to uc171 and uc196 to
            ' uc300, are passed with whatever value they already hold. ser is passed last and is
            ' also not set here.
            update_record("user_gaid", uname, upass, udate, upchang, ugs, uacounts, uacounta, uacountu, uacountd, uacountp, umats, umata, umatu, umatd, umatp, uaddrs, uaddra, uaddru, uaddrd, uaddrp, uemps, uempa, uempu, uempd, uempp, usells, usella, usellu, uselld, usellp, ubuys, ubuya, ubuyu, ubuyd, ubuyp, uresells, uresella, uresellu, ureselld, uresellp, urebuys, urebuya, urebuyu, urebuyd, urebuyp, ufirsts, ufirsta, ufirstu, ufirstd, ufirstp, ubonds, ubonda, ubondu, ubondd, ubondp, ugets, ugeta, ugetu, ugetd, ugetp, upays, upaya, upayu, upayd, upayp, ubals, ubala, ubalu, ubald, ubalp, udailys, udailya, udailyu, udailyd, udailyp, ufbonds, ufbonda, ufbondu, ufbondd, ufbondp, ubshows, ubshowp, uashows, uashowp, uscals, uscalp, uages, uagep, utbs, utbp, ummovs, ummovp, umpros, umprop, uballs, uballp, uovers, uoverp, uminvs, uminvp, umstills, umstillp, umshorts, umshortp, ummprofs, ummprofp, umatmovs, umatmovp, ucdraws, ucdrawp, umovers, umoverp, ummmovs, ummmovp, ubalances, ubalancep, uprofs, uprofp, ubays, ubayp, urank, udbooks, udbookp, ubprofs, ubprofp, umprofs, umprofp, utrads, utradp, uplists, uplistp, ucds, ucda, ucdu, ucdd, ucdp, ucbs, ucba, ucbu, ucbd, ucbp, ucss, ucsa, ucsu, ucsd, ucsp, ucbos, ucbop, ucprs, ucprp, ucpr1s, ucpr1p, uc1, uc2, uc3, uc4, uc5, uc6, uc7, uc8, uc9, uc10, uc11, uc12, uc13, uc14, uc15, uc16, uc17, uc18, uc19, uc20, uc21, uc22, uc23, uc24, uc25, uc26, uc27, uc28, uc29, uc30, uc31, uc32, uc33, uc34, uc35, uc36, uc37, uc38, uc39, uc40, uc41, uc42, uc43, uc44, uc45, uc46, uc47, uc48, uc49, uc50, uc51, uc52, uc53, uc54, uc55, uc56, uc57, uc58, uc59, uc60, uc61, uc62, uc63, uc64, uc65, uc66, uc67, uc68, uc69, uc70, uc71, uc72, uc73, uc74, uc75, uc76, uc77, uc78, uc79, uc80, uc81, uc82, uc83, uc84, uc85, uc86, uc87, uc88, uc89, uc90, uc91, uc92, uc93, uc94, uc95, uc96, uc97, uc98, uc99, uc100, uc101, uc102, uc103, uc104, uc105, uc106, uc107, uc108, uc109, uc110, uc111, uc112, uc113, uc114, uc115, uc116, uc117, uc118, uc119, uc120, uc121, uc122, uc123, uc124, uc125, uc126, uc127, uc128, uc129, uc130, uc131, uc132, uc133, uc134, uc135, uc136, uc137, uc138, uc139, uc140, uc141, uc142, uc143, uc144, uc145, uc146, uc147, uc148, uc149, uc150, uc151, uc152, uc153, uc154, uc155, uc156, uc157, uc158, uc159, uc160, uc161, uc162, uc163, uc164, uc165, uc166, uc167, uc168, uc169, uc170, uc171, uc172, uc173, uc174, uc175, uc176, uc177, uc178, uc179, uc180, uc181, uc182, uc183, uc184, uc185, uc186, uc187, uc188, uc189, uc190, uc191, uc192, uc193, uc194, uc195, uc196, uc197, uc198, uc199, uc200, uc201, uc202, uc203, uc204, uc205, uc206, uc207, uc208, uc209, uc210, uc211, uc212, uc213, uc214, uc215, uc216, uc217, uc218, uc219, uc220, uc221, uc222, uc223, uc224, uc225, uc226, uc227, uc228, uc229, uc230, uc231, uc232, uc233, uc234, uc235, uc236, uc237, uc238, uc239, uc240, uc241, uc242, uc243, uc244, uc245, uc246, uc247, uc248, uc249, uc250, uc251, uc252, uc253, uc254, uc255, uc256, uc257, uc258, uc259, uc260, uc261, uc262, uc263, uc264, uc265, uc266, uc267, uc268, uc269, uc270, uc271, uc272, uc273, uc274, uc275, uc276, uc277, uc278, uc279, uc280, uc281, uc282, uc283, uc284, uc285, uc286, uc287, uc288, uc289, uc290, uc291, uc292, uc293, uc294, uc295, uc296, uc297, uc298, uc299, uc300, ser)

            ' An empty ComboBox2 leaves all defaults rows unchanged; only a chosen value is copied
            ' into them.
            If ComboBox2.Text = "" Then
            Else
                ' Each call sets one column in basics, basics1 or basics2 to the ComboBox2 text.
                ' Rows are matched on the uname column against nmv, not against the newly typed
                ' name held in uname.
                update_record9("basics", "reselw", ComboBox2.Text, "uname", nmv)
                ' reselw also appears as a variable passed to the audit insert at the top. The
                ' value written to this column here is the ComboBox2 text, not that variable.
                update_record9("basics", "reselbox", ComboBox2.Text, "uname", nmv)
                update_record9("basics", "bas245", ComboBox2.Text, "uname", nmv)
                ' Each update_record9 call runs on its own. Suppose the first basics1 call throws:
                ' reselw, reselbox and bas245 in basics already hold the new value, while every
                ' later column keeps its old one.
                update_record9("basics1", "bas350", ComboBox2.Text, "uname", nmv)
                update_record9("basics1", "bas452", ComboBox2.Text, "uname", nmv)
                update_record9("basics1", "bas488", ComboBox2.Text, "uname", nmv)
                update_record9("basics1", "bas550", ComboBox2.Text, "uname", nmv)
                update_record9("basics1", "bas563", ComboBox2.Text, "uname", nmv)
                update_record9("basics1", "bas563", ComboBox2.Text, "uname", nmv)
                update_record9("basics1", "bas634", ComboBox2.Text, "uname", nmv)
                ' The basics2 calls come last. They take effect only if every basics and basics1
                ' call before them finished without throwing.
                update_record9("basics2", "bas681", ComboBox2.Text, "uname", nmv)
                update_record9("basics2", "bas739", ComboBox2.Text, "uname", nmv)
                update_record9("basics2", "bas778", ComboBox2.Text, "uname", nmv)
            End If

        Catch ex As Exception
            ' Any exception from the audit insert, the form reads or the updates ends here. The
            ' user sees only the message text, and steps completed before the failure stay in
            ' place.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1938")
        End Try
    End Sub

End Class
