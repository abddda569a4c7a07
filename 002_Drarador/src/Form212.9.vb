' Creates a new application user from the user-management form. One call first logs the action.
' The form's controls are then read into variables this method does not declare, mostly "1"/"0"
' flags, and a single positional insert_record call sends them with the table name user_gaid. Next
' the basics table is read, and bmony, bbox and fdate are taken from its last row. Those values
' go, with the trimmed name from TextBox1 and long runs of values the variables already hold, to
' insert_record3, insert_record6 and insert_record9 for basics, basics1 and basics2. Every step
' runs in order inside one Try, so a failure anywhere stops the rest and only shows the exception
' text.
Imports System.Data.SqlClient
Partial Public Class Form212
    Inherits Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. Its inputs are the form's controls plus variables
    ''' declared elsewhere, and its outputs are the log and insert calls. Apart from mony, box and
    ''' ffdate, every variable it assigns keeps its value after it returns. This matters because the
    ''' status and radio-button branches leave a variable untouched when nothing matches, so a later
    ''' save on the same form can carry an earlier value forward.
    ''' </summary>
    Public Sub save()
        ' The log call, every flag assignment and every insert sit in this one Try. The first
        ' exception skips all later steps, and the Catch at the end is the only error handling the
        ' method has.
        Try


            ' Writes the log entry before any user data is written, so the entry exists even when
            ' a later insert fails. The first date argument formats Now() as year/month/day. The
            ' two time arguments give the same moment in 12-hour form with an AM/PM designator and
            ' in 24-hour form, so under an English culture 14:05 gives "02:05 PM" and "14:05". The
            ' new user's trimmed name from TextBox1 is passed twice among the trailing arguments.
            Insert_record_user("libraa21", 1, Format(Now(), "yyyy/MM/dd"), Format(Now(), "hh:mm tt"), Format(Now(), "HH:mm"), user_name, "اضافة", "ٍSave", "إدارة المستخدمين", "Manage Users", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", TextBox1.Text.Trim, "", TextBox1.Text.Trim, "", "", "", "", "")

            ' date1 comes from the date chosen in DateTimePicker1, not from today's date. The
            ' saved user date can therefore differ from the date written to the log just above.
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' The formatted date is written to Label5 and then read back into udate, so the form
            ' shows exactly the text that is saved.
            Label5.Text = date1
            ' Leading and trailing spaces are dropped from the name and the password, so "  abc "
            ' is saved as "abc". The basics calls below read the same trimmed TextBox1 value,
            ' which keeps the user_gaid name and the basics names identical.
            uname = TextBox1.Text.Trim
            upass = TextBox3.Text.Trim
            udate = Label5.Text.Trim
            ' urank takes the DomainUpDown1 text, trimmed like the text boxes.
            urank = DomainUpDown1.Text.Trim
            ' uc47 and uc49 take the combo box text without trimming, so any padding in the
            ' selected item is saved unchanged.
            uc47 = ComboBox1.Text
            uc49 = ComboBox2.Text
            ' Maps the three status texts in ComboBox4, in the order tested, to "1", "2" and "3".
            ' Any other text, including an empty box, matches no branch, and uc190 keeps whatever
            ' it held before this call.
            If ComboBox4.Text = "نشط" Then
                uc190 = "1"
            ElseIf ComboBox4.Text = "مجمد" Then
                uc190 = "2"
            ElseIf ComboBox4.Text = "مستقيل" Then
                uc190 = "3"
            End If
            ' From here on most settings follow one pattern: a checked box stores "1" and an
            ' unchecked box stores "0" in its own variable. Every flag written this way gets a
            ' fresh value on each save, whatever it held before.
            If CheckBox157.Checked = True Then
                ucda = "1"
            Else
                ucda = "0"
            End If


            ' Radio pairs store "1" when the first button is checked and 2 when the second is. If
            ' neither is checked, the variable is not assigned and keeps its previous value. When
            ' the variable is a String, the numeric 2 is converted to the text "2".
            If RadioButton3.Checked = True Then
                uc59 = "1"
            ElseIf RadioButton4.Checked = True Then
                uc59 = 2
            End If

            'الحسابات
            If CheckBox3.Checked = True Then
                ' The five flags sharing the stem uacount end in s, a, u, d and p. CheckBox3 to
                ' CheckBox7 drive them in ascending order. insert_record receives them in the same
                ' s, a, u, d, p order.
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

            ' The umat flags follow CheckBox8 to CheckBox12 in ascending order, matching the s, a,
            ' u, d, p order they take in the insert_record call.
            If CheckBox8.Checked = True Then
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


            ' Control numbers run backwards in this group: CheckBox17 sets uemps and CheckBox13
            ' sets uempp. When adding or moving boxes, follow the mapping written here rather than
            ' the numbering. insert_record takes the uaddr group before the uemp group, but the
            ' order of assignment here has no effect on that.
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

            If CheckBox22.Checked = True Then
                ' The uaddr flags also run backwards, from CheckBox22 for the s flag down to
                ' CheckBox18 for the p flag.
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

            If CheckBox134.Checked = True Then
                ' uc50 to uc52 follow CheckBox134 to CheckBox136, but the next two are crossed:
                ' CheckBox138 sets uc53 and CheckBox137 sets uc54.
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
            If CheckBox165.Checked = True Then
                ' ucbos and ucbop come from CheckBox165 and CheckBox171, which sit far from each
                ' other in the numbering. Both reach insert_record just before the ucpr group.
                ucbos = "1"
            Else
                ucbos = "0"
            End If
            If CheckBox171.Checked = True Then
                ucbop = "1"
            Else
                ucbop = "0"
            End If

            If CheckBox139.Checked = True Then
                ' uc55 to uc58 follow CheckBox139 to CheckBox142 one for one. Because the offset
                ' is 84, CheckBox141 gives uc57.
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
            ' In this pair the higher-numbered button, RadioButton6, gives "1" and RadioButton5
            ' gives 2. The same higher-first arrangement recurs in most later radio pairs.
            If RadioButton6.Checked = True Then
                uc102 = "1"
            ElseIf RadioButton5.Checked = True Then
                uc102 = 2
            End If


            If CheckBox147.Checked = True Then
                ' uc60 and uc43 come from CheckBox147 and CheckBox148. The next three, uc40 to
                ' uc42, take CheckBox146 down to CheckBox144, and uc61 takes CheckBox143, so the
                ' uc numbers do not follow the box numbers.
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
                ' The usell flags run backwards from CheckBox42 for the s flag to CheckBox38 for
                ' the p flag. ucbs, just after them, comes from CheckBox162.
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
                ucbs = "1"
            Else
                ucbs = "0"
            End If

            If CheckBox211.Checked = True Then
                ' uc39 comes from CheckBox211, apart from the neighbouring uc38 and uc40, which
                ' are set from CheckBox210 and CheckBox146 elsewhere.
                uc39 = "1"
            Else
                uc39 = "0"
            End If

            If CheckBox175.Checked = True Then
                ' uc1 to uc5 follow CheckBox175 to CheckBox179 with an offset of 174. uc62 to uc66
                ' follow CheckBox149 to CheckBox153 with an offset of 87, so CheckBox151 gives
                ' uc64.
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

            'مرتجع
            If CheckBox32.Checked = True Then
                ' The uresell flags run backwards from CheckBox32 to CheckBox28. ucbu follows from
                ' CheckBox163.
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

            If CheckBox193.Checked = True Then
                ' The uc numbers are out of box order here: CheckBox193 sets uc7, CheckBox192 sets
                ' uc8 and CheckBox191 sets uc6. CheckBox190 and CheckBox189 then give uc9 and
                ' uc10.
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
                ' uc67 is driven by CheckBox155 on its own.
                uc67 = "1"
            Else
                uc67 = "0"
            End If

            'مشتريات
            If CheckBox37.Checked = True Then
                ' The ubuy flags run backwards from CheckBox37 to CheckBox33. ucba follows from
                ' CheckBox164.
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

            'م.المشتريات
            If CheckBox27.Checked = True Then
                ' The urebuy flags run backwards from CheckBox27 to CheckBox23. ucbd follows from
                ' CheckBox161.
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
                ucbd = "1"
            Else
                ucbd = "0"
            End If

            'اول المدة
            If CheckBox166.Checked = True Then
                ' This group's boxes are not in sequence: CheckBox166 sets ucss, CheckBox168 sets
                ' ucsa, CheckBox170 sets ucsu, CheckBox169 sets ucsd and CheckBox167 sets ucsp.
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
                ' The ufirst flags run backwards from CheckBox47 to CheckBox43. ucbp follows from
                ' CheckBox160.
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
                ucbp = "1"
            Else
                ucbp = "0"
            End If

            'تحويلات
            If CheckBox212.Checked = True Then
                ' uc68 to uc72 take CheckBox212, 213, 215, 217 and 218. The skipped boxes belong
                ' elsewhere: CheckBox214 sets uc37 and CheckBox216 sets uc112.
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


            'صندوق سند
            If CheckBox223.Checked = True Then
                ' uc73 to uc77 take CheckBox223 down to CheckBox219. uc16 to uc19 then take
                ' CheckBox188 down to CheckBox185, and uc20 comes from CheckBox174.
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


            'خزنة
            If CheckBox228.Checked = True Then
                ' uc78 takes CheckBox228. uc44 to uc46 take CheckBox227 down to CheckBox225, and
                ' uc79 closes the group with CheckBox224.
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

            'إستلام عملاء
            If CheckBox233.Checked = True Then
                ' uc80 to uc84 take CheckBox233 down to CheckBox229, so the uc number and the box
                ' number always sum to 313; CheckBox231 gives uc82.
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

            ' uc103 is "1" for RadioButton8 and 2 for RadioButton7. It keeps its old value if
            ' neither is checked.
            If RadioButton8.Checked = True Then
                uc103 = "1"
            ElseIf RadioButton7.Checked = True Then
                uc103 = 2
            End If


            If CheckBox72.Checked = True Then
                ' The ubond flags run backwards from CheckBox72 to CheckBox68, matching the s, a,
                ' u, d, p order they take in insert_record.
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

            'مردود
            If CheckBox77.Checked = True Then
                ' The ufbond flags run backwards from CheckBox77 to CheckBox73. In insert_record
                ' they come right after the udaily group.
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

            'استلام
            If CheckBox67.Checked = True Then
                ' The uget flags run backwards from CheckBox67 to CheckBox63.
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
                ' The upay flags run backwards from CheckBox62 to CheckBox58.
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
                ' The udaily flags run backwards from CheckBox52 to CheckBox48.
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
            'الأرصدة
            If CheckBox57.Checked = True Then
                ' The ubal flags run backwards from CheckBox57 to CheckBox53.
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
                ' uc85 to uc100 follow CheckBox234 to CheckBox249 one for one, so each uc number
                ' is the box number minus 149. For example, CheckBox240 gives uc91 and CheckBox249
                ' gives uc100.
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
                ' uc101 comes from CheckBox253. uc104 is set by the RadioButton10/RadioButton9
                ' pair and keeps its old value when neither is checked.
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
                ' uc105 to uc107 take CheckBox256 down to CheckBox254. uc108 and uc109 take
                ' CheckBox252 and CheckBox251, skipping CheckBox253, which belongs to uc101.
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
                ' uc191 to uc195 run backwards from CheckBox329 to CheckBox325, so each uc number
                ' is 520 minus the box number; CheckBox327 gives uc193. uc11 to uc15 likewise take
                ' CheckBox184 down to CheckBox180.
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

            'كشف حساب
            If CheckBox305.Checked = True Then
                ' uc110 and uc111 come from CheckBox305 and CheckBox301. uc32 to uc35 take
                ' CheckBox209 down to CheckBox206, and uc112 takes CheckBox216.
                uc110 = "1"
            Else
                uc110 = "0"
            End If

            If CheckBox301.Checked = True Then
                uc111 = "1"
            Else
                uc111 = "0"
            End If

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
                uc112 = "1"
            Else
                uc112 = "0"
            End If

            'عملاء
            If CheckBox198.Checked = True Then
                ' uc21 to uc25 take CheckBox198 down to CheckBox194. uc26 and uc38 come from
                ' CheckBox204 and CheckBox210.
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
                uc38 = "1"
            Else
                uc38 = "0"
            End If

            'موردين
            If CheckBox203.Checked = True Then
                ' uc27 to uc31 take CheckBox203 down to CheckBox199. uc36 and uc37 come from
                ' CheckBox205 and CheckBox214.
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
                ' uc113 is "1" for RadioButton12 and 2 for RadioButton11, and is unchanged when
                ' neither is checked.
                uc113 = "1"
            ElseIf RadioButton11.Checked = True Then
                uc113 = 2
            End If


            If CheckBox159.Checked = True Then
                ' ucdu and ucdd come from CheckBox159 and CheckBox158, and uc159 from CheckBox306.
                ucdu = "1"
            Else
                ucdu = "0"
            End If

            If CheckBox158.Checked = True Then
                ucdd = "1"
            Else
                ucdd = "0"
            End If

            If CheckBox306.Checked = True Then
                uc159 = "1"
            Else
                uc159 = "0"
            End If

            ' Both branches end with the trimmed text, so "  12 " becomes "12", and an empty or
            ' all-space box gives "". ucdp is the only free-text value in this stretch of flags.
            If TextBox4.Text.Trim = "" Then
                ucdp = ""
            Else
                ucdp = TextBox4.Text.Trim
            End If

            If CheckBox101.Checked = True Then
                ' utbs and utbp come from CheckBox101 and CheckBox100. uashows and uashowp follow
                ' from CheckBox107 and CheckBox106.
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
                uashows = "1"
            Else
                uashows = "0"
            End If

            If CheckBox106.Checked = True Then
                uashowp = "1"
            Else
                uashowp = "0"
            End If
            'تغير كلمة المرور
            If CheckBox258.Checked = True Then
                ' uc114 to uc119 come in crossed pairs: CheckBox258 and CheckBox257 give uc114 and
                ' uc115, then 260 and 259 give uc116 and uc117, then 262 and 261 give uc118 and
                ' uc119.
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
                ' The paired s/p flags here take the higher box for s and the lower for p:
                ' CheckBox119/118 for udbook, CheckBox109/108 for ubshow and CheckBox105/104 for
                ' uscal.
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
                ' uc120 to uc123 take CheckBox264, 263, 266 and 265, the same crossed-pair layout
                ' as uc114 to uc119.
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

            If CheckBox95.Checked = True Then
                ' umpro, ummov and uage take their s/p pairs from CheckBox95/94, 97/96 and
                ' 103/102. uballp comes from CheckBox98, not CheckBox110, which sets uc156.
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
                ' uover reverses the usual layout: the lower box, CheckBox267, gives the s flag
                ' and CheckBox268 gives the p flag.
                uovers = "1"
            Else
                uovers = "0"
            End If

            If CheckBox268.Checked = True Then
                uoverp = "1"
            Else
                uoverp = "0"
            End If

            'designer
            If CheckBox287.Checked = True Then
                ' uc124 to uc133 take five ascending pairs: CheckBox287/288, 283/284, 271/272,
                ' 275/276 and 279/280.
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
                ' uc178 comes from CheckBox313.
                uc178 = "1"
            Else
                uc178 = "0"
            End If

            ' uc172 stores the ComboBox5 text as displayed, without trimming.
            uc172 = ComboBox5.Text

            ' Unlike the other radio pairs, uc173 falls back to "1" when neither button is
            ' checked. It always receives a value on each save.
            If RadioButton27.Checked = True Then
                uc173 = "1"
            ElseIf RadioButton28.Checked = True Then
                uc173 = "2"
            Else
                uc173 = "1"
            End If


            'الإحصائيات
            If RadioButton14.Checked = True Then
                ' uc134 is "1" for RadioButton14 and 2 for RadioButton13, and is unchanged when
                ' neither is checked.
                uc134 = "1"
            ElseIf RadioButton13.Checked = True Then
                uc134 = 2
            End If

            If CheckBox79.Checked = True Then
                ' uminvs and uminvp come from CheckBox79 and CheckBox78.
                uminvs = "1"
            Else
                uminvs = "0"
            End If
            If CheckBox78.Checked = True Then
                uminvp = "1"
            Else
                uminvp = "0"
            End If

            ' Both branches store the ComboBox3 text untrimmed, so an empty box gives "" and any
            ' other text is kept as it is.
            If ComboBox3.Text = "" Then
                uc135 = ""
            Else
                uc135 = ComboBox3.Text
            End If

            ' uc136 takes CheckBox154, and umatmov takes CheckBox83/82. uc174 to uc177 take
            ' crossed boxes 310, 309, 312 and 311, and uc137 takes CheckBox286.
            If CheckBox154.Checked = True Then
                uc136 = "1"
            Else
                uc136 = "0"
            End If
            If CheckBox83.Checked = True Then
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
                uc137 = "1"
            Else
                uc137 = "0"
            End If

            If CheckBox127.Checked = True Then
                ' The s/p pairs from here to ucdrawp each use a higher box for s and the next
                ' lower box for p, for example CheckBox127/126 for uplist and CheckBox87/86 for
                ' ucdraw.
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

            'drowser
            If CheckBox291.Checked = True Then
                ' uc138 to uc143 follow CheckBox291 to CheckBox296 one for one, so each uc number
                ' is the box number minus 153; CheckBox294 gives uc141.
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
                ' ubprof takes CheckBox123/122 and umprof takes CheckBox121/120. The ucpr flags
                ' below do not pair that way: ucprp comes from CheckBox173, ucpr1s from 172,
                ' ucpr1p from 125 and ucprs from 124.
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

            'meargen
            If CheckBox298.Checked = True Then
                ' uc146 and uc147 take CheckBox298 and CheckBox297, and uc160 and uc161 take
                ' CheckBox308 and CheckBox307. uc157 and uc158 come from CheckBox304 and
                ' CheckBox285.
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

            'الميزانية
            If RadioButton22.Checked = True Then
                ' Each of uc148 to uc152 comes from its own radio pair, higher button first:
                ' 22/21, 20/19, 24/23, 26/25 and 16/15. Any pair with neither button checked
                ' leaves its variable as it was.
                uc148 = "1"
            ElseIf RadioButton21.Checked = True Then
                uc148 = 2
            End If

            If RadioButton20.Checked = True Then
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

            'الأرباح
            If CheckBox117.Checked = True Then
                ' ubalance, uprof and ubay take their s/p pairs from CheckBox117/116, 115/114 and
                ' 113/112.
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
                ' uc153 is "1" for RadioButton18 and 2 for RadioButton17.
                uc153 = "1"
            ElseIf RadioButton17.Checked = True Then
                uc153 = 2
            End If
            'deal
            If CheckBox299.Checked = True Then
                ' uc154 comes from CheckBox299.
                uc154 = "1"
            Else
                uc154 = "0"
            End If

            If CheckBox1.Checked = True Then
                ' upchang takes the first checkbox on the form. insert_record receives it right
                ' after the date, ahead of every other flag.
                upchang = "1"
            Else
                upchang = "0"
            End If


            If CheckBox300.Checked = True Then
                ' utrads and utradp come from CheckBox300 and CheckBox303, which are not adjacent.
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
                ucds = "1"
            Else
                ucds = "0"
            End If

            If CheckBox2.Checked = True Then
                ' ugs follows upchang as the fifth value passed to insert_record.
                ugs = "1"
            Else
                ugs = "0"
            End If


            If CheckBox99.Checked = True Then
                ' uc155 and uc156 take CheckBox99 and CheckBox110. uc179 then comes from the
                ' RadioButton30/RadioButton29 pair.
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

            'الأدارة
            If CheckBox319.Checked = True Then
                ' uc180 to uc184 take CheckBox319 down to CheckBox315, so each uc number is 499
                ' minus the box number. uc185 to uc189 below take CheckBox324 down to CheckBox320,
                ' with the uc number equal to 509 minus the box number.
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

            If CheckBox320.Checked = True Then
                uc189 = "1"
            Else
                uc189 = "0"
            End If


            ' Arguments are matched by position only, so a flag inserted or moved here must be
            ' moved at the same position in insert_record's parameter list. The order differs from
            ' the assignment order above; for example, urank sits after ubayp. Variables this
            ' method never assigns, namely uc48, uc144, uc145, uc162 to uc171 and uc196 to uc300,
            ' go in with whatever values they currently hold.
            insert_record("user_gaid", uname, upass, udate, upchang, ugs, uacounts, uacounta, uacountu, uacountd, uacountp, umats, umata, umatu, umatd, umatp, uaddrs, uaddra, uaddru, uaddrd, uaddrp, uemps, uempa, uempu, uempd, uempp, usells, usella, usellu, uselld, usellp, ubuys, ubuya, ubuyu, ubuyd, ubuyp, uresells, uresella, uresellu, ureselld, uresellp, urebuys, urebuya, urebuyu, urebuyd, urebuyp, ufirsts, ufirsta, ufirstu, ufirstd, ufirstp, ubonds, ubonda, ubondu, ubondd, ubondp, ugets, ugeta, ugetu, ugetd, ugetp, upays, upaya, upayu, upayd, upayp, ubals, ubala, ubalu, ubald, ubalp, udailys, udailya, udailyu, udailyd, udailyp, ufbonds, ufbonda, ufbondu, ufbondd, ufbondp, ubshows, ubshowp, uashows, uashowp, uscals, uscalp, uages, uagep, utbs, utbp, ummovs, ummovp, umpros, umprop, uballs, uballp, uovers, uoverp, uminvs, uminvp, umstills, umstillp, umshorts, umshortp, ummprofs, ummprofp, umatmovs, umatmovp, ucdraws, ucdrawp, umovers, umoverp, ummmovs, ummmovp, ubalances, ubalancep, uprofs, uprofp, ubays, ubayp, urank, udbooks, udbookp, ubprofs, ubprofp, umprofs, umprofp, utrads, utradp, uplists, uplistp, ucds, ucda, ucdu, ucdd, ucdp, ucbs, ucba, ucbu, ucbd, ucbp, ucss, ucsa, ucsu, ucsd, ucsp, ucbos, ucbop, ucprs, ucprp, ucpr1s, ucpr1p, uc1, uc2, uc3, uc4, uc5, uc6, uc7, uc8, uc9, uc10, uc11, uc12, uc13, uc14, uc15, uc16, uc17, uc18, uc19, uc20, uc21, uc22, uc23, uc24, uc25, uc26, uc27, uc28, uc29, uc30, uc31, uc32, uc33, uc34, uc35, uc36, uc37, uc38, uc39, uc40, uc41, uc42, uc43, uc44, uc45, uc46, uc47, uc48, uc49, uc50, uc51, uc52, uc53, uc54, uc55, uc56, uc57, uc58, uc59, uc60, uc61, uc62, uc63, uc64, uc65, uc66, uc67, uc68, uc69, uc70, uc71, uc72, uc73, uc74, uc75, uc76, uc77, uc78, uc79, uc80, uc81, uc82, uc83, uc84, uc85, uc86, uc87, uc88, uc89, uc90, uc91, uc92, uc93, uc94, uc95, uc96, uc97, uc98, uc99, uc100, uc101, uc102, uc103, uc104, uc105, uc106, uc107, uc108, uc109, uc110, uc111, uc112, uc113, uc114, uc115, uc116, uc117, uc118, uc119, uc120, uc121, uc122, uc123, uc124, uc125, uc126, uc127, uc128, uc129, uc130, uc131, uc132, uc133, uc134, uc135, uc136, uc137, uc138, uc139, uc140, uc141, uc142, uc143, uc144, uc145, uc146, uc147, uc148, uc149, uc150, uc151, uc152, uc153, uc154, uc155, uc156, uc157, uc158, uc159, uc160, uc161, uc162, uc163, uc164, uc165, uc166, uc167, uc168, uc169, uc170, uc171, uc172, uc173, uc174, uc175, uc176, uc177, uc178, uc179, uc180, uc181, uc182, uc183, uc184, uc185, uc186, uc187, uc188, uc189, uc190, uc191, uc192, uc193, uc194, uc195, uc196, uc197, uc198, uc199, uc200, uc201, uc202, uc203, uc204, uc205, uc206, uc207, uc208, uc209, uc210, uc211, uc212, uc213, uc214, uc215, uc216, uc217, uc218, uc219, uc220, uc221, uc222, uc223, uc224, uc225, uc226, uc227, uc228, uc229, uc230, uc231, uc232, uc233, uc234, uc235, uc236, uc237, uc238, uc239, uc240, uc241, uc242, uc243, uc244, uc245, uc246, uc247, uc248, uc249, uc250, uc251, uc252, uc253, uc254, uc255, uc256, uc257, uc258, uc259, uc260, uc261, uc262, uc263, uc264, uc265, uc266, uc267, uc268, uc269, uc270, uc271, uc272, uc273, uc274, uc275, uc276, uc277, uc278, uc279, uc280, uc281, uc282, uc283, uc284, uc285, uc286, uc287, uc288, uc289, uc290, uc291, uc292, uc293, uc294, uc295, uc296, uc297, uc298, uc299, uc300)


            ' Loads every row of basics into a fresh DataSet through CSUD, although only one row
            ' is used. SqlDataAdapter.Fill opens and closes the connection itself when it is
            ' closed.
            strSQL = "select * from basics "
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)

            ' k is the index of the last row: with 3 rows k is 2, and with an empty table k is -1.
            ' The query has no ORDER BY, so "last" means last in the order the server returned.
            k = data_set.Tables(0).Rows.Count - 1
            Dim mony As String
            Dim box As String
            Dim ffdate As String
            ' The block runs only when at least one row exists. With an empty table, mony, box and
            ' ffdate stay Nothing and are passed that way below.
            If k >= "0" Then
                data_row = data_set.Tables(0).Rows(k)
                ' Each Item value is converted to String on assignment. A DBNull in bmony, bbox or
                ' fdate raises an exception here, which the Catch reports, and none of the basics
                ' calls run.
                mony = data_row.Item("bmony")

                box = data_row.Item("bbox")
                ffdate = data_row.Item("fdate")
            End If

            ' The new basics call receives bmony, bbox and fdate from the last existing row, then
            ' comp_name, the trimmed TextBox1 name, and a long positional list ending at bas290.
            ' Every value after the name is whatever those variables hold at this moment; this
            ' method assigns none of them.
            insert_record3("basics", mony, box, ffdate, comp_name, TextBox1.Text.Trim, pss1, use_kind, selp, reselp, dpayp, drepayp, selw, reselw, dpayw, repayw, selbox, reselbox, paybox, repaybox, sbar, bbar, rsbar, rbbar, smony, pmony, rsmony, rpmony, bbname, bnshow, bbshow, bbashow, bdnshow, bpshow, bushow, bdshow, bsshow, sbname, snshow, sbshow, sbashow, sdnshow, spshow, sushow, sdshow, ssshow, rbbname, rbnshow, rbbshow, rbbashow, rbdnshow, rbpshow, rbushow, rbdshow, rbsshow, rsbname, rsnshow, rsbshow, rsbashow, rsdnshow, rspshow, rsushow, rsdshow, rssshow, fibname, finshow, fibshow, fibashow, fidnshow, fipshow, fiushow, fidshow, fisshow, bunshow, sunshow, rbunshow, rsunshow, fiunshow, daily_show, track_way, d_payment, fnumshow, snumshow, bnumber_show, rsnumshow, rbnumshow, tb_acou, f_count, sdis, bdis, rsdis, rbdis, m_enable, m_sel, m_buy, m_resel, m_rebuy, m_fdis_b, m_fdis_r, m_sdis_s, m_sdis_r, m_tran_s, m_tran_b, m_tran_rs, m_tran_rb, m_fm, agent_s, b_not, s_not, rb_not, rs_not, f_not, round_data, bond_box, bond_nam, bond_num, bond_note, get_box, get_nam, get_num, get_exbal, get_nobal, get_note, pay_box, pay_nam, pay_num, pay_exbal, pay_nobal, pay_note, bal_box, bal_nam, bal_num, bal_exbal, bal_nobal, bal_note, dai_box, dai_nam, dai_num, dai_exbal, dai_nobal, dai_note, bnscub, snscub, rbnscub, rsnscub, fnscub, use_valid, ver_pp, skb, df, aml, bas1, bas2, bas3, bas4, bas5, bas6, bas7, bas8, bas9, bas10, bas11, bas12, bas13, bas14, bas15, bas16, bas17, bas18, bas19, bas20, bas21, bas22, bas23, bas24, bas25, bas26, bas27, bas28, bas29, bas30, bas31, bas32, bas33, bas34, bas35, bas36, bas37, bas38, bas39, bas40, bas41, bas42, bas43, bas44, bas45, bas46, bas47, bas48, bas49, bas50, bas51, bas52, bas53, bas54, bas55, bas56, bas57, bas58, bas59, bas60, bas61, bas62, bas63, bas64, bas65, bas66, bas67, bas68, bas69, bas70, bas71, bas72, bas73, bas74, bas75, bas76, bas77, bas78, bas79, bas80, bas81, bas82, bas83, bas84, bas85, bas86, bas87, bas88, bas89, bas90, bas91, bas92, bas93, bas94, bas95, bas96, bas97, bas98, bas99, bas100, bas101, bas102, bas103, bas104, bas105, bas106, bas107, bas108, bas109, bas110, bas111, bas112, bas113, bas114, bas115, bas116, bas117, bas118, bas119, bas120, bas121, bas122, bas123, bas124, bas125, bas126, bas127, bas128, bas129, bas130, bas131, bas132, bas133, bas134, bas135, bas136, bas137, bas138, bas139, bas140, bas141, bas142, bas143, bas144, bas145, bas146, bas147, bas148, bas149, bas150, bas151, bas152, bas153, bas154, bas155, bas156, bas157, bas158, bas159, bas160, bas161, bas162, bas163, bas164, bas165, bas166, bas167, bas168, bas169, bas170, bas171, bas172, bas173, bas174, bas175, bas176, bas177, bas178, bas179, bas180, bas181, bas182, bas183, bas184, bas185, bas186, bas187, bas188, bas189, bas190, bas191, bas192, bas193, bas194, bas195, bas196, bas197, bas198, bas199, bas200, bas201, bas202, bas203, bas204, bas205, bas206, bas207, bas208, bas209, bas210, bas211, bas212, bas213, bas214, bas215, bas216, bas217, bas218, bas219, bas220, bas221, bas222, bas223, bas224, bas225, bas226, bas227, bas228, bas229, bas230, bas231, bas232, bas233, bas234, bas235, bas236, bas237, bas238, bas239, bas240, bas241, bas242, bas243, bas244, bas245, bas246, bas247, bas248, bas249, bas250, bas251, bas252, bas253, bas254, bas255, bas256, bas257, bas258, bas259, bas260, bas261, bas262, bas263, bas264, bas265, bas266, bas267, bas268, bas269, bas270, bas271, bas272, bas273, bas274, bas275, bas276, bas277, bas278, bas279, bas280, bas281, bas282, bas283, bas284, bas285, bas286, bas287, bas288, bas289, bas290)
            ' basics1 gets the same trimmed name followed by bas291 to bas675, 385 values in
            ' position order.
            insert_record6("basics1", TextBox1.Text.Trim, bas291, bas292, bas293, bas294, bas295, bas296, bas297, bas298, bas299, bas300, bas301, bas302, bas303, bas304, bas305, bas306, bas307, bas308, bas309, bas310, bas311, bas312, bas313, bas314, bas315, bas316, bas317, bas318, bas319, bas320, bas321, bas322, bas323, bas324, bas325, bas326, bas327, bas328, bas329, bas330, bas331, bas332, bas333, bas334, bas335, bas336, bas337, bas338, bas339, bas340, bas341, bas342, bas343, bas344, bas345, bas346, bas347, bas348, bas349, bas350, bas351, bas352, bas353, bas354, bas355, bas356, bas357, bas358, bas359, bas360, bas361, bas362, bas363, bas364, bas365, bas366, bas367, bas368, bas369, bas370, bas371, bas372, bas373, bas374, bas375, bas376, bas377, bas378, bas379, bas380, bas381, bas382, bas383, bas384, bas385, bas386, bas387, bas388, bas389, bas390, bas391, bas392, bas393, bas394, bas395, bas396, bas397, bas398, bas399, bas400, bas401, bas402, bas403, bas404, bas405, bas406, bas407, bas408, bas409, bas410, bas411, bas412, bas413, bas414, bas415, bas416, bas417, bas418, bas419, bas420, bas421, bas422, bas423, bas424, bas425, bas426, bas427, bas428, bas429, bas430, bas431, bas432, bas433, bas434, bas435, bas436, bas437, bas438, bas439, bas440, bas441, bas442, bas443, bas444, bas445, bas446, bas447, bas448, bas449, bas450, bas451, bas452, bas453, bas454, bas455, bas456, bas457, bas458, bas459, bas460, bas461, bas462, bas463, bas464, bas465, bas466, bas467, bas468, bas469, bas470, bas471, bas472, bas473, bas474, bas475, bas476, bas477, bas478, bas479, bas480, bas481, bas482, bas483, bas484, bas485, bas486, bas487, bas488, bas489, bas490, bas491, bas492, bas493, bas494, bas495, bas496, bas497, bas498, bas499, bas500, bas501, bas502, bas503, bas504, bas505, bas506, bas507, bas508, bas509, bas510, bas511, bas512, bas513, bas514, bas515, bas516, bas517, bas518, bas519, bas520, bas521, bas522, bas523, bas524, bas525, bas526, bas527, bas528, bas529, bas530, bas531, bas532, bas533, bas534, bas535, bas536, bas537, bas538, bas539, bas540, bas541, bas542, bas543, bas544, bas545, bas546, bas547, bas548, bas549, bas550, bas551, bas552, bas553, bas554, bas555, bas556, bas557, bas558, bas559, bas560, bas561, bas562, bas563, bas564, bas565, bas566, bas567, bas568, bas569, bas570, bas571, bas572, bas573, bas574, bas575, bas576, bas577, bas578, bas579, bas580, bas581, bas582, bas583, bas584, bas585, bas586, bas587, bas588, bas589, bas590, bas591, bas592, bas593, bas594, bas595, bas596, bas597, bas598, bas599, bas600, bas601, bas602, bas603, bas604, bas605, bas606, bas607, bas608, bas609, bas610, bas611, bas612, bas613, bas614, bas615, bas616, bas617, bas618, bas619, bas620, bas621, bas622, bas623, bas624, bas625, bas626, bas627, bas628, bas629, bas630, bas631, bas632, bas633, bas634, bas635, bas636, bas637, bas638, bas639, bas640, bas641, bas642, bas643, bas644, bas645, bas646, bas647, bas648, bas649, bas650, bas651, bas652, bas653, bas654, bas655, bas656, bas657, bas658, bas659, bas660, bas661, bas662, bas663, bas664, bas665, bas666, bas667, bas668, bas669, bas670, bas671, bas672, bas673, bas674, bas675)
            ' basics2 gets the same trimmed name followed by bas676 to bas1100, 425 values. A
            ' failure here leaves the earlier user_gaid, basics and basics1 calls already done,
            ' because this method opens no transaction around them.
            insert_record9("basics2", TextBox1.Text.Trim, bas676, bas677, bas678, bas679, bas680, bas681, bas682, bas683, bas684, bas685, bas686, bas687, bas688, bas689, bas690, bas691, bas692, bas693, bas694, bas695, bas696, bas697, bas698, bas699, bas700, bas701, bas702, bas703, bas704, bas705, bas706, bas707, bas708, bas709, bas710, bas711, bas712, bas713, bas714, bas715, bas716, bas717, bas718, bas719, bas720, bas721, bas722, bas723, bas724, bas725, bas726, bas727, bas728, bas729, bas730, bas731, bas732, bas733, bas734, bas735, bas736, bas737, bas738, bas739, bas740, bas741, bas742, bas743, bas744, bas745, bas746, bas747, bas748, bas749, bas750, bas751, bas752, bas753, bas754, bas755, bas756, bas757, bas758, bas759, bas760, bas761, bas762, bas763, bas764, bas765, bas766, bas767, bas768, bas769, bas770, bas771, bas772, bas773, bas774, bas775, bas776, bas777, bas778, bas779, bas780, bas781, bas782, bas783, bas784, bas785, bas786, bas787, bas788, bas789, bas790, bas791, bas792, bas793, bas794, bas795, bas796, bas797, bas798, bas799, bas800, bas801, bas802, bas803, bas804, bas805, bas806, bas807, bas808, bas809, bas810, bas811, bas812, bas813, bas814, bas815, bas816, bas817, bas818, bas819, bas820, bas821, bas822, bas823, bas824, bas825, bas826, bas827, bas828, bas829, bas830, bas831, bas832, bas833, bas834, bas835, bas836, bas837, bas838, bas839, bas840, bas841, bas842, bas843, bas844, bas845, bas846, bas847, bas848, bas849, bas850, bas851, bas852, bas853, bas854, bas855, bas856, bas857, bas858, bas859, bas860, bas861, bas862, bas863, bas864, bas865, bas866, bas867, bas868, bas869, bas870, bas871, bas872, bas873, bas874, bas875, bas876, bas877, bas878, bas879, bas880, bas881, bas882, bas883, bas884, bas885, bas886, bas887, bas888, bas889, bas890, bas891, bas892, bas893, bas894, bas895, bas896, bas897, bas898, bas899, bas900, bas901, bas902, bas903, bas904, bas905, bas906, bas907, bas908, bas909, bas910, bas911, bas912, bas913, bas914, bas915, bas916, bas917, bas918, bas919, bas920, bas921, bas922, bas923, bas924, bas925, bas926, bas927, bas928, bas929, bas930, bas931, bas932, bas933, bas934, bas935, bas936, bas937, bas938, bas939, bas940, bas941, bas942, bas943, bas944, bas945, bas946, bas947, bas948, bas949, bas950, bas951, bas952, bas953, bas954, bas955, bas956, bas957, bas958, bas959, bas960, bas961, bas962, bas963, bas964, bas965, bas966, bas967, bas968, bas969, bas970, bas971, bas972, bas973, bas974, bas975, bas976, bas977, bas978, bas979, bas980, bas981, bas982, bas983, bas984, bas985, bas986, bas987, bas988, bas989, bas990, bas991, bas992, bas993, bas994, bas995, bas996, bas997, bas998, bas999, bas1000, bas1001, bas1002, bas1003, bas1004, bas1005, bas1006, bas1007, bas1008, bas1009, bas1010, bas1011, bas1012, bas1013, bas1014, bas1015, bas1016, bas1017, bas1018, bas1019, bas1020, bas1021, bas1022, bas1023, bas1024, bas1025, bas1026, bas1027, bas1028, bas1029, bas1030, bas1031, bas1032, bas1033, bas1034, bas1035, bas1036, bas1037, bas1038, bas1039, bas1040, bas1041, bas1042, bas1043, bas1044, bas1045, bas1046, bas1047, bas1048, bas1049, bas1050, bas1051, bas1052, bas1053, bas1054, bas1055, bas1056, bas1057, bas1058, bas1059, bas1060, bas1061, bas1062, bas1063, bas1064, bas1065, bas1066, bas1067, bas1068, bas1069, bas1070, bas1071, bas1072, bas1073, bas1074, bas1075, bas1076, bas1077, bas1078, bas1079, bas1080, bas1081, bas1082, bas1083, bas1084, bas1085, bas1086, bas1087, bas1088, bas1089, bas1090, bas1091, bas1092, bas1093, bas1094, bas1095, bas1096, bas1097, bas1098, bas1099, bas1100)

        Catch ex As Exception
            ' Shows only the exception message, with an exclamation icon and a fixed caption, then
            ' returns. Nothing is retried or undone, and the caller is not told that the save
            ' failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1937")
            Exit Sub
        End Try

    End Sub


End Class
