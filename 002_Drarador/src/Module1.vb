' Holds the program-wide state that forms share through public fields, and the helpers that work
' on it. The CSUD, CSMD and CSED connection strings must be set before any database helper runs,
' because each call opens a new connection from their current values. The update and insert
' helpers put a fresh connection into the shared oCmd, bind values as parameters with Nothing sent
' as an empty string, show any error in a MsgBox with their own code and close the connection in
' Finally, so their callers get no exception for a failed statement. Get_t and Up_date_mat turn a
' material's mcom into a table name through Modify_table, and Up_date_mat writes its stock totals
' back through Update_record60. The number helpers expect countn to hold n1 to n5 beforehand, and
' the registration and SMS checks read shared fields that earlier steps must fill.
Imports System.Globalization

Module Module1

    ''' <summary>
    ''' Connection strings, used as given by the helpers below. CSUD opens the data database for all
    ''' updates, inserts and lookups except the SMS ones. CSMD runs the server-level DBCC and ALTER
    ''' DATABASE statements. CSED holds tab02 and the per-account SMS tables used by Chk_sms_acc,
    ''' Chk_sms_change and Insert_record1_1. Each must be set before the first helper that reads it,
    ''' since every call builds a new connection from the current value.
    ''' </summary>
    Public CSMD, CSDD, CSUD, CSSSD, CSQD, CSUDN, CSWD, CSED, CSLSD, C_CSMD, CSAD As String
    Public user_name, pass_word, upchang, udate, ugs As String
    Public uacounts, uacounta, uacountu, uacountd, uacountp As String
    Public umats, umata, umatu, umatd, umatp As String
    Public uaddrs, uaddra, uaddru, uaddrd, uaddrp As String
    Public uemps, uempa, uempu, uempd, uempp As String
    Public usells, usella, usellu, uselld, usellp As String
    Public ubuys, ubuya, ubuyu, ubuyd, ubuyp As String
    Public uresells, uresella, uresellu, ureselld, uresellp As String
    Public urebuys, urebuya, urebuyu, urebuyd, urebuyp As String
    Public ufirsts, ufirsta, ufirstu, ufirstd, ufirstp As String
    Public ubonds, ubonda, ubondu, ubondd, ubondp As String
    Public ugets, ugeta, ugetu, ugetd, ugetp As String
    Public upays, upaya, upayu, upayd, upayp As String
    Public ubals, ubala, ubalu, ubald, ubalp As String
    Public udailys, udailya, udailyu, udailyd, udailyp As String
    Public ufbonds, ufbonda, ufbondu, ufbondd, ufbondp As String
    Public ubshows, ubshowp, uashows, uashowp, uscals, uscalp, uages, uagep, utbs, utbp As String
    Public ummovs, ummovp, umpros, umprop, uballs, uballp, uovers, uoverp, uminvs, uminvp As String
    Public umstills, umstillp, umshorts, umshortp, ummprofs, ummprofp, umatmovs, umatmovp, ucdraws, ucdrawp As String
    Public umovers, umoverp, ummmovs, ummmovp, ubalances, ubalancep, uprofs, uprofp, ubays, ubayp As String
    Public udbooks, udbookp, ubprofs, ubprofp, umprofs, umprofp, utrads, utradp, uplists, uplistp, urank As String
    Public ucds, ucda, ucdu, ucdd, ucdp, ucbs, ucba, ucbu, ucbd, ucbp As String
    Public ucss, ucsa, ucsu, ucsd, ucsp, ucbos, ucbop, ucprs, ucprp, ucpr1s, ucpr1p As String
    Public uc1, uc2, uc3, uc4, uc5, uc6, uc7, uc8, uc9, uc10, uc11, uc12, uc13, uc14, uc15, uc16, uc17, uc18, uc19, uc20 As String
    Public uc21, uc22, uc23, uc24, uc25, uc26, uc27, uc28, uc29, uc30, uc31, uc32, uc33, uc34, uc35, uc36, uc37, uc38, uc39, uc40 As String
    Public uc41, uc42, uc43, uc44, uc45, uc46, uc47, uc48, uc49, uc50, uc51, uc52, uc53, uc54, uc55, uc56, uc57, uc58, uc59, uc60 As String
    Public uc61, uc62, uc63, uc64, uc65, uc66, uc67, uc68, uc69, uc70, uc71, uc72, uc73, uc74, uc75, uc76, uc77, uc78, uc79, uc80 As String
    Public uc81, uc82, uc83, uc84, uc85, uc86, uc87, uc88, uc89, uc90, uc91, uc92, uc93, uc94, uc95, uc96, uc97, uc98, uc99, uc100 As String
    Public uc101, uc102, uc103, uc104, uc105, uc106, uc107, uc108, uc109, uc110, uc111, uc112, uc113, uc114, uc115, uc116, uc117, uc118, uc119, uc120 As String
    Public uc121, uc122, uc123, uc124, uc125, uc126, uc127, uc128, uc129, uc130, uc131, uc132, uc133, uc134, uc135, uc136, uc137, uc138, uc139, uc140 As String
    Public uc141, uc142, uc143, uc144, uc145, uc146, uc147, uc148, uc149, uc150, uc151, uc152, uc153, uc154, uc155, uc156, uc157, uc158, uc159, uc160 As String
    Public uc161, uc162, uc163, uc164, uc165, uc166, uc167, uc168, uc169, uc170, uc171, uc172, uc173, uc174, uc175, uc176, uc177, uc178, uc179, uc180 As String
    Public uc181, uc182, uc183, uc184, uc185, uc186, uc187, uc188, uc189, uc190, uc191, uc192, uc193, uc194, uc195, uc196, uc197, uc198, uc199, uc200 As String
    Public uc201, uc202, uc203, uc204, uc205, uc206, uc207, uc208, uc209, uc210, uc211, uc212, uc213, uc214, uc215, uc216, uc217, uc218, uc219, uc220 As String
    Public uc221, uc222, uc223, uc224, uc225, uc226, uc227, uc228, uc229, uc230, uc231, uc232, uc233, uc234, uc235, uc236, uc237, uc238, uc239, uc240 As String
    Public uc241, uc242, uc243, uc244, uc245, uc246, uc247, uc248, uc249, uc250, uc251, uc252, uc253, uc254, uc255, uc256, uc257, uc258, uc259, uc260 As String
    Public uc261, uc262, uc263, uc264, uc265, uc266, uc267, uc268, uc269, uc270, uc271, uc272, uc273, uc274, uc275, uc276, uc277, uc278, uc279, uc280 As String
    Public uc281, uc282, uc283, uc284, uc285, uc286, uc287, uc288, uc289, uc290, uc291, uc292, uc293, uc294, uc295, uc296, uc297, uc298, uc299, uc300 As String
    Public roro_rk, roro_z, roro_z1, roro_ff, roro_tk, roro_w, roro_tt, roro_tr, roro_az, roro_ch, roro_nnm As String
    Public box, mony, itime, bond_kind, server_name, selbox, reselbox, paybox, repaybox, regserial, ver_kind As String
    ''' <summary>
    ''' Five registration code parts. In_code reads reg_num2, reg_num4 and reg_num5 directly from
    ''' here, so they must be filled before it is called; reg_num2 needs at least three characters
    ''' and reg_num5 at least five.
    ''' </summary>
    Public reg_num1, reg_num2, reg_num3, reg_num4, reg_num5 As String
    ''' <summary>
    ''' Source of the disk part in Decod, which takes its first three characters; it must hold at
    ''' least three before that call or Substring throws.
    ''' </summary>
    Public owner1, HDD_Seria, i_contract, ffdate, pc_name, ver_net, USB_Naem, new_date, number, Invoice_Branch As String
    Public table_style As System.Windows.Forms.DataGridTableStyle
    Public rsdis, selp, reselp, dpayp, drepayp, d_payment, selw, reselw, dpayw, repayw As String
    Public sbname, bbname, rsbname, rbbname, fibname, track_way, pht As String
    Public bas353, bas354, bas352, bas351, bas350, pp1, data_base_name, file_loc As String
    Public HDD_Serial, Proc_Serial, Customer_Name, tb_acou, old_orderz As String
    Public use_kind, kind_num, mshorty, server_exist, round_data, sbar, bbar, rbbar, smony, pmony, rsmony, rpmony As Integer
    Public come_from, not_yet, bas433, daily_show, came_from, list_price, mround, cardenal, PIP, pay_ord As Integer
    Public sdis, bdis, rbdis, orderz, aml, mt_abd As Integer
    Public server_kind, contact_kind As String
    Public f_count, open_first, currun, curpro, curbpro, use_valid, df, skb, ser_basic, mt_fa, ser, bas355 As Integer
    Public depdt, cepdt, tajw, rsbar, ff16_mhm As String
    Public snshow, bnshow, rsnshow, rbnshow, finshow, sbshow, bbshow, rsbshow, rbbshow, fibshow As Integer
    Public rsbashow, rsdnshow, rspshow As String
    Public sbashow, bbashow, rbbashow, fibashow, sdnshow, bdnshow, rbdnshow, fidnshow As Integer
    Public spshow, bpshow, rbpshow, fipshow, sushow, bushow, rbushow As Integer
    Public rsushow, rsdshow, rssshow, fiushow, disk_f, dorrorio_server1 As String
    ''' <summary>
    ''' Get_EveryThing1 puts the joined machine key in f_disk, the processor part in f_disk1 and the
    ''' board part in f_disk2, so later code can use either half without querying WMI again.
    ''' </summary>
    Public f_disk, f_disk1, f_disk2, f_disk3, f_disk4 As String
    Public sdshow, bdshow, rbdshow, fidshow, ssshow, bsshow, rbsshow, fisshow As Integer
    Public bas33, bas34, bas35, bas36 As String
    Public sunshow, bunshow, rsunshow, snumshow, rbunshow, fiunshow, agent_s As Integer
    Public rsnumshow As String
    Public fnumshow As Integer
    Public bnumber_show As Integer
    Public bas17, bas18, bas20, bas21, bas23, bas24, bas25, bas26, bas27, bas28, bas29, bas30, bas31, bas32 As Integer
    Public bas432, bas431, bas421, bas422, bas423, bas424, bas425, bas426, bas427, bas428, bas429, bas430 As Integer
    Public rbnumshow, m_sel, m_buy, m_resel, m_rebuy, m_fm As String
    ''' <summary>
    ''' Reference values for the registration checks: In_code compares against the second-to-last
    ''' character of what1 and the whole of what2 and what3, and In_code1 against the last three
    ''' characters of what20.
    ''' </summary>
    Public what1, what2, what3, what20 As String
    Public m_fdis_b, m_fdis_r, m_sdis_s, m_sdis_r, m_tran_s, m_tran_b, m_tran_rs, m_tran_rb As String
    Public b_not, s_not, rb_not, rs_not, f_not As String
    ''' <summary>
    ''' qe, qd, qc, qb and qa keep the five codes last passed to In_code1. They are copied after the
    ''' check runs, whatever its result, and only when at least one code is non-empty.
    ''' </summary>
    Public qe, qc, qd, qb, qa, dbn, rand1, rand2, mt_f, mt_n, bas_name As String
    Public bas63, bas44, bas7, bas51, bas52, bas53, bas54, bas55, bas56, bas57, bas58, bas59, bas60, bas61, bas62, bas64, bas65 As String
    Public bas150, bas155, bas147, bas148, bas149, bas151, bas152, bas153, bas154 As String
    Public bas156, bas157, bas158, bas159, bas160, bas161, bas162, bas163, bas164, bas165, bas166, bas167, bas168, bas169, bas170, bas171, bas172, bas173 As String
    Public bas174, bas175, bas176, bas177, bas178, bas179, bas180, bas181, bas182, bas183, bas184, bas185, bas186, bas187, bas188, bas189, bas190, bas191 As String
    Public pss1, bas45, bas46, bas47, bas48, bas49, bas137 As String
    Public bas240, bas241, bas242, bas243, bas244, bas245, bas246, bas247, bas248, bas249, bas250, bas251, bas252, bas253, bas254, bas255, bas256, bas257, bas258, bas259 As String
    Public bas260, bas261, bas262, bas263, bas264, bas265, bas266, bas267, bas268, bas269, bas270, bas271, bas272, bas273, bas274, bas275, bas276, bas277, bas278, bas279 As String
    Public bas280, bas281, bas282, bas283, bas284, bas285, bas286, bas287, bas288, bas289, bas290, bas291, bas292, bas293, bas294, bas295, bas296, bas297, bas298, bas299 As String
    Public bas300, bas301, bas302, bas303, bas304, bas305, bas306, bas307, bas308, bas309, bas310, bas311, bas312, bas313, bas314, bas315, bas316, bas317, bas318, bas319 As String
    Public bas320, bas321, bas322, bas323, bas324, bas325, bas326, bas327, bas328, bas329, bas330, bas331, bas332, bas333, bas334, bas335, bas336, bas337, bas338, bas339 As String
    Public bas340, bas341, bas342, bas343, bas344, bas345, bas346, bas347, bas348, bas349 As String
    Public bas356, bas357, bas358, bas359, bas360, bas361, bas362, bas363, bas364, bas365, bas366, bas367, bas368, bas369, bas370, bas371, bas372, bas373, bas374, bas375, bas376, bas377 As String
    Public bas420, bas381, bas382, bas383, bas384, bas385, bas386, bas387, bas388, bas389, bas390, bas391, bas392, bas393, bas378 As String
    Public bas410, bas411, bas412, bas413, bas414, bas415, bas416, bas417, bas418, bas419 As String
    Public bas403, bas404, bas405, bas406, bas407, bas408, bas409 As String
    Public bas394, bas395, bas396, bas397, bas398, bas399, bas400, bas401, bas380, bas379, bas402, bas22 As String
    Public bas454, bas455, bas456, bas457, bas458, bas459, bas460, bas461, bas462, bas463, bas464, bas465, bas466, bas467, bas468, bas469, bas470, bas471, bas472, bas473, bas474, bas475 As String
    Public bas450, bas451, bas453, bas452 As String
    Public bas434, bas435, bas436, bas437, bas438, bas439, bas440, bas441, bas442, bas443, bas444, bas445, bas446, bas447, bas448, bas449 As String
    Public bas476, bas477, bas478, bas479, bas480, bas481, bas482, bas483, bas484, bas485, bas486, bas487, bas488, bas489, bas490, bas491, bas492 As String
    Public bas493, bas494, bas495, bas496, bas497, bas498, bas499, bas500, bas501, bas502, bas503, bas504, bas505, bas506, bas507, bas508, bas509, bas511 As String
    Public bas510, bas513, bas515, bas517, bas520, bas523, bas526, bas528, bas530, bas532, bas534, bas536 As Integer
    Public bas512, bas514, bas516, bas518, bas519, bas521, bas522, bas524, bas525, bas527, bas529, bas531, bas533, bas535 As String
    Public bas537, bas538, bas539, bas540, bas541, bas542, bas543, bas544, bas545, bas546, bas547, bas548, bas549, bas550, bas551, bas552, bas553, bas554, bas555, bas556 As String
    Public bas557, bas558, bas559, bas560, bas561, bas562, bas563, bas564, bas565, bas566, bas567, bas568, bas569, bas570, bas571, bas572, bas573, bas574, bas575, bas576 As String
    Public bas577, bas578, bas579, bas580, bas581, bas582, bas583, bas584, bas585, bas586, bas587, bas588, bas589, bas590, bas591, bas592, bas593, bas594, bas595, bas596 As String
    Public bas597, bas598, bas599, bas600, bas601, bas602, bas603, bas604, bas605, bas606, bas607, bas608, bas609, bas610, bas611, bas612, bas613, bas614, bas615, bas616 As String
    Public bas617, bas618, bas619, bas620, bas621, bas622, bas623, bas624, bas625, bas626, bas627, bas628, bas629, bas630, bas631, bas632, bas633, bas634, bas635, bas636 As String
    Public bas637, bas638, bas639, bas640, bas641, bas642, bas643, bas644, bas645, bas646, bas647, bas648, bas649, bas650, bas651, bas652, bas653, bas654, bas655, bas656 As String
    Public bas657, bas658, bas659, bas660, bas661, bas662, bas663, bas664, bas665, bas666, bas667, bas668, bas669, bas670, bas671, bas672, bas673, bas674, bas675, bas676 As String
    Public bas677, bas678, bas679, bas680, bas681, bas682, bas683, bas684, bas685, bas686, bas687, bas688, bas689, bas690, bas691, bas692, bas693, bas694, bas695, bas696 As String
    Public bas697, bas698, bas699, bas700, bas701, bas702, bas703, bas704, bas705, bas706, bas707, bas708, bas709, bas710, bas711, bas712, bas713, bas714, bas715, bas716 As String
    Public bas717, bas718, bas719, bas720, bas721, bas722, bas723, bas724, bas725, bas726, bas727, bas728, bas729, bas730, bas731, bas732, bas733, bas734, bas735, bas736 As String
    Public bas737, bas738, bas739, bas740, bas741, bas742, bas743, bas744, bas745, bas746, bas747, bas748, bas749, bas750, bas751, bas752, bas753, bas754, bas755, bas756 As String
    Public bas757, bas758, bas759, bas760, bas761, bas762, bas763, bas764, bas765, bas766, bas767, bas768, bas769, bas770, bas771, bas772, bas773, bas774, bas775, bas776 As String
    Public bas777, bas778, bas779, bas780, bas781, bas782, bas783, bas784, bas785, bas786, bas787, bas788, bas789, bas790, bas791, bas792, bas793, bas794, bas795, bas796 As String
    Public bas797, bas798, bas799, bas800, bas801, bas802, bas803, bas804, bas805, bas806, bas807, bas808, bas809, bas810, bas811, bas812, bas813, bas814, bas815, bas816 As String
    Public bas817, bas818, bas819, bas820, bas821, bas822, bas823, bas824, bas825, bas826, bas827, bas828, bas829, bas830, bas831, bas832, bas833, bas834, bas835, bas836 As String
    Public bas837, bas838, bas839, bas840, bas841, bas842, bas843, bas844, bas845, bas846, bas847, bas848, bas849, bas850, bas851, bas852, bas853, bas854, bas855, bas856 As String
    Public bas857, bas858, bas859, bas860, bas861, bas862, bas863, bas864, bas865, bas866, bas867, bas868, bas869, bas870, bas871, bas872, bas873, bas874, bas875, bas876 As String
    Public bas877, bas878, bas879, bas880, bas881, bas882, bas883, bas884, bas885, bas886, bas887, bas888, bas889, bas890, bas891, bas892, bas893, bas894, bas895, bas896 As String
    Public bas897, bas898, bas899, bas900, bas901, bas902, bas903, bas904, bas905, bas906, bas907, bas908, bas909, bas910, bas911, bas912, bas913, bas914, bas915, bas916 As String
    Public bas917, bas918, bas919, bas920, bas921, bas922, bas923, bas924, bas925, bas926, bas927, bas928, bas929, bas930, bas931, bas932, bas933, bas934, bas935, bas936 As String
    Public bas937, bas938, bas939, bas940, bas941, bas942, bas943, bas944, bas945, bas946, bas947, bas948, bas949, bas950, bas951, bas952, bas953, bas954, bas955, bas956 As String
    Public bas957, bas958, bas959, bas960, bas961, bas962, bas963, bas964, bas965, bas966, bas967, bas968, bas969, bas970, bas971, bas972, bas973, bas974, bas975, bas976 As String
    Public bas977, bas978, bas979, bas980, bas981, bas982, bas983, bas984, bas985, bas986, bas987, bas988, bas989, bas990, bas991, bas992, bas993, bas994, bas995, bas996 As String
    Public bas997, bas998, bas999, bas1000, bas1001, bas1002, bas1003, bas1004, bas1005, bas1006, bas1007, bas1008, bas1009, bas1010, bas1011, bas1012, bas1013, bas1014, bas1015, bas1016 As String
    Public bas1017, bas1018, bas1019, bas1020, bas1021, bas1022, bas1023, bas1024, bas1025, bas1026, bas1027, bas1028, bas1029, bas1030, bas1031, bas1032, bas1033, bas1034, bas1035, bas1036 As String
    Public bas1037, bas1038, bas1039, bas1040, bas1041, bas1042, bas1043, bas1044, bas1045, bas1046, bas1047, bas1048, bas1049, bas1050, bas1051, bas1052, bas1053, bas1054, bas1055, bas1056 As String
    Public bas1057, bas1058, bas1059, bas1060, bas1061, bas1062, bas1063, bas1064, bas1065, bas1066, bas1067, bas1068, bas1069, bas1070, bas1071, bas1072, bas1073, bas1074, bas1075, bas1076 As String
    Public bas1077, bas1078, bas1079, bas1080, bas1081, bas1082, bas1083, bas1084, bas1085, bas1086, bas1087, bas1088, bas1089, bas1090, bas1091, bas1092, bas1093, bas1094, bas1095, bas1096 As String
    Public bas1097, bas1098, bas1099, bas1100 As String
    Public ff211_number As Integer
    Public file_name, ver_pp As String
    Public xx15, xx16 As Integer
    ''' <summary>
    ''' Selects decimal handling. decm01 and decm02 expect one of n1 to n5; with any other value
    ''' decm01 returns the input converted whole and decm02 returns "0". Up_date_mat also passes it
    ''' to Format as a numeric pattern, where n2 means two decimals.
    ''' </summary>
    Public countn As String
    ''' <summary>
    ''' Starts at 10. In_code1 sets it to 0, 1 or 2 from the last digit of the first code (3 or 4, 5
    ''' or 6, 7 or 8); any other digit, or a call with all five codes empty, leaves the previous
    ''' value.
    ''' </summary>
    Public cb3 As Integer = 10
    Public Point_sal As Integer = 0
    Public nfez As Integer = 0
    Public countper As String = "#####.##"
    Public count4 As String = "#####.####"
    Public base1 As Integer = 0
    Public hoo As Integer = 0
    Public number111 As String = 0
    Public play1 As Integer = 0
    Public mhm172 As Integer = 0
    Public mhm209 As Integer = 0
    Public ff168_number As Integer = 0
    Public ff168_c_number As Integer = 0
    Public ff151_number As Integer = 0
    Public ff151_number1 As Integer = 0
    Public ff208_number1 As Integer = 0
    Public ff208_number2 As Integer = 0
    Public dooff2 As Integer = 1
    Public mhm185i As Integer = 0
    Public ftt As Integer = 1

#Region "PayBox"
    Public countf As String
    Public ryry As String
    Public Status_Drarador As String
    Public Status_Drarador1 As String = "close"
    Public bnscub As Integer
    Public snscub As Integer
    Public rbnscub As Integer
    Public rsnscub As Integer
    Public fnscub As Integer
    Public numnot As Integer
    Public Drarador_PC_Name As String
    Public Drarador_IP_Address As String
    Public number_b As Integer
    Public bond_box As String
    Public bond_note As String
    Public get_box As String
    Public get_note As String
    Public pay_box As String
    ''' <summary>
    ''' Holds the last character of the first code inside In_code1. It is compared there with
    ''' numbers, so VB converts the text and a non-digit character makes that comparison throw.
    ''' </summary>
    Public kvr As String
    ''' <summary>
    ''' ll and ln are the two three-character strings In_code2 compares: In_code1 builds ll from
    ''' r_num5 and ln from the end of what20, and In_code2 returns 0 only when they are equal.
    ''' </summary>
    Public ll As String
    Public ul As String
    Public ln As String
    Public dateBAK As String
    Public pay_note As String
    Public bal_box As String
    Public bal_note As String
    Public dai_box As String
    Public dai_note As String
    Public count As String
    Public counts As String
    Public ver_win As String
    Public counts4 As String
    Public bond_nam As String
    Public get_nam As String
    Public pay_nam As String
    Public bal_nam As String
    Public dai_nam As String
    Public wwww As String
    Public lode_rep As String
    Public bas1 As String
    Public bas2 As String
    Public bas3 As String
    Public bas4 As String
    Public bas5 As String
    Public bas6 As String
    Public bas8 As String
    Public bas9 As String
    Public bas10 As String
    Public bas11 As String
    Public bas12 As String
    Public bas13 As String
    Public bas14 As String
    Public bas15 As String
    Public bas16 As String
    Public bas19 As String
    Public bas37 As String
    Public bas38 As String
    Public bas39 As String
    Public bas40 As String
    Public bas41 As String
    Public bas42 As String
    Public bas50 As String
    Public bas43 As String
    Public bas82 As String
    Public bas85 As String
    Public bas86 As String
    Public bas66 As String
    Public bas67 As String
    Public bas68 As String
    Public bas69 As String
    Public bas70 As String
    Public bas71 As String
    Public bas72 As String
    Public bas73 As String
    Public bas74 As String
    Public bas75 As String
    Public bas76 As String
    Public bas77 As String
    Public bas78 As String
    Public bas79 As String
    Public bas80 As String
    Public bas81 As String
    Public bas83 As String
    Public bas87 As String
    Public bas88 As String
    Public bas89 As String
    Public bas90 As String
    Public bas91 As String
    Public bas92 As String
    Public bas93 As String
    Public bas94 As String
    Public bas95 As String
    Public bas96 As String
    Public bas97 As String
    Public bas98 As String
    Public bas99 As String
    Public bas100 As String
    Public bas101 As String
    Public bas102 As String
    Public bas103 As String
    Public bas104 As String
    Public bas105 As String
    Public bas106 As String
    Public bas107 As String
    Public bas108 As String
    Public bas109 As String
    Public bas110 As String
    Public bas111 As String
    Public bas112 As String
    Public bas113 As String
    Public bas114 As String
    Public bas115 As String
    Public bas116 As String
    Public bas117 As String
    Public bas118 As String
    Public bas119 As String
    Public bas120 As String
    Public bas121 As String
    Public bas122 As String
    Public bas123 As String
    Public bas124 As String
    Public bas125 As String
    Public bas126 As String
    Public bas127 As String
    Public bas128 As String
    Public bas129 As String
    Public bas130 As String
    Public bas131 As String
    Public bas132 As String
    Public bas133 As String
    Public bas134 As String
    Public bas135 As String
    Public bas136 As String
    Public bas138 As String
    Public bas139 As String
    Public bas140 As String
    Public bas141 As String
    Public bas142 As String
    Public bas143 As String
    Public bas144 As String
    Public bas145 As String
    Public bas146 As String
    Public bas192 As String
    Public bas193 As String
    Public bas194 As String
    Public bas195 As String
    Public bas196 As String
    Public bas197 As String
    Public bas198 As String
    Public bas199 As String
    Public bas200 As String
    Public bas201 As String
    Public bas202 As String
    Public bas203 As String
    Public bas204 As String
    Public bas205 As String
    Public bas206 As String
    Public bas207 As String
    Public bas208 As String
    Public bas209 As String
    Public bas210 As String
    Public bas211 As String
    Public bas212 As String
    Public bas213 As String
    Public bas214 As String
    Public bas215 As String
    Public bas216 As String
    Public bas217 As String
    Public bas218 As String
    Public bas219 As String
    Public bas220 As String
    Public bas221 As String
    Public bas222 As String
    Public bas223 As String
    Public bas224 As String
    Public bas225 As String
    Public bas238 As String
    Public bas239 As String
    Public bas226 As String
    Public bas227 As String
    Public bas228 As String
    Public bas229 As String
    Public bas230 As String
    Public bas231 As String
    Public bas232 As String
    Public bas233 As String
    Public bas234 As String
    Public bas235 As String
    Public bas236 As String
    Public bas237 As String
    Public tb_book As Integer = 1
    Public bond_num As Integer
    Public get_num As Integer
    Public get_exbal As Integer
    Public get_nobal As Integer
    Public dai_num As Integer
    Public dai_exbal As Integer
    Public cr_h As Integer
    Public bas84 As Integer
    Public pay_num As Integer
    Public pay_exbal As Integer
    Public pay_nobal As Integer
    Public bal_num As Integer
    Public bal_exbal As Integer
    Public bal_nobal As Integer
    Public dai_nobal As Integer
#End Region
    ' =======================================================================================
#Region "Splash Start"
    Public verr As String
    Public verr1 As String
    Public verr2 As String
    Public verr3 As String
#End Region
    ' =======================================================================================
#Region "Form1-2-3-4-5"
    Public f As Short
    Public del As Short
    Public bring As Short
    Public stor As Short
    Public bar As Short
#End Region
    ' =======================================================================================
#Region "Splash"
    Public splash As Short
    Public start As Short
#End Region
    ' =======================================================================================
#Region "main page"
    Public demo As Short
    Public demo1 As Short
#End Region
    ' =======================================================================================
#Region "  Visa Dates"
    Public b12, b34, b56, p12, p34, p56 As String
#End Region
    ' =======================================================================================
#Region "Date_NOW"
    Public date2 As String
    Public date1 As String
    Public y200 As String
    Public m200 As String
    Public d200 As String
    Public date3 As String
#End Region
    ' =======================================================================================
    Public bak_1 As String
    Public bak_2 As String
    Public bak_3 As String
    Public bak_4 As String
    Public bak_5 As String
    Public bak_6 As String
    Public bak_7 As String
    Public bak_8 As String
    Public bak_9 As String
    Public bak_10 As String
    ' =======================================================================================
#Region "For sell-buy"
    Public date_type_n As Integer
    Public d_type_last As Integer
    Public s_countr As String
    Public unpric As Decimal
    Public loc1 As String
    Public loc2 As String
    Public uio As String
    Public tex10 As String
    Public new_name10 As String
    Public g_form As String
    ''' <summary>
    ''' Shared by every database helper below. Each replaces it with a new command and a new
    ''' connection and uses only that Connection, so after a call it holds the last helper's closed
    ''' connection; nothing should rely on it between calls.
    ''' </summary>
    Public oCmd_CSDD As SqlClient.SqlCommand
    Public oCmd_CSQD As SqlClient.SqlCommand
    Public oCmd_CSMD As SqlClient.SqlCommand
    Public oCmd_CSUD As SqlClient.SqlCommand
    Public oCmd As SqlClient.SqlCommand
    Public oCmd_del As SqlClient.SqlCommand
    Public oCmd_CSLSD As SqlClient.SqlCommand
    Public oCmd_CSLSSSD As SqlClient.SqlCommand
#End Region
    ' =======================================================================================
#Region "For pay and get"
    Public tzkeer1 As String
    Public tzkeer2 As String
    Public tzkeer3 As String
    Public tzkeer4 As String
    Public tzkeer5 As String
    Public tzkeer6 As String
    Public tzkeer7 As String
    Public tzkeer8 As String
    Public tazker10 As String
#End Region
    ' =======================================================================================
#Region "For arranging"
    Public flat1 As String
    Public flat2 As String
#End Region
    ' =======================================================================================
    Public Tdatet As String
    Public lang As String
    ''' <summary>
    ''' Message language for the SMS checks: 1 or 3 gives Arabic text and 2 English. It is an
    ''' Integer compared with text there, and VB converts it, so the numeric and text forms behave
    ''' alike.
    ''' </summary>
    Public close_lan As Integer = 2
    Public close_lan1 As String
    Public end_acc As String
    Public end_acc1 As String
    Public namze As String
    Public kind_m As String
    Public acc_n As String
    Public nme As String
    Public m_k_namee As String
    Public acc_num1 As String
    Public acc_num12 As String
    Public acc_num13 As String
    ''' <summary>
    ''' acc_num, acc_num2 and acc_num3 name each SMS account's own table, formed by Chk_sms_acc as A
    ''' followed by taa01; acc_num1, acc_num12 and acc_num13 hold B followed by the same taa01. All
    ''' are blanked when the login pair finds no row.
    ''' </summary>
    Public acc_num As String
    Public acc_num2 As String
    Public acc_num3 As String
    ''' <summary>
    ''' Sender name taken from taa14 of the matching tab02 row; blanked together with the account
    ''' numbers when the lookup finds nothing.
    ''' </summary>
    Public send_name As String
    Public send_name2 As String  'اسم المرسل مصرف الاول
    Public send_name3 As String  'اسم المرسل مصرف ثاني

    ''' <summary>
    ''' Set by Chk_sms_change to 1 when the first SMS account's balance is above zero and to 0 when
    ''' it is zero or below; the values are stored as text.
    ''' </summary>
    Public bllance_sms As String

    Public acc_ro As Integer
    Public bbss14 As Integer
    ''' <summary>
    ''' Totals from the last Chk_sms_change run: depA sums taa04, CreA sums taa03 and balance is
    ''' CreA minus depA, or 0 when no first account is known.
    ''' </summary>
    Public depA As Decimal
    Public CreA As Decimal
    Public balance As Decimal
    Public oo1 As String
    Public oo2 As String
    Public oo3 As String
    Public oo4 As String
    Public lode_mat11 As String
    Public new_id_invoice As String
    Public new_id_invoice1 As String
    Public ff166_t1 As String
    Public ff166_t2 As String
    Public ff166_t3 As String
    Public inv_recp1 As String
    Public inv_recp2 As String
    Public inv_recp3 As String
    Public kindd2 As String
    Public vld_date As String
    Public vld_date1 As String
    Public clod_Ddate, clod_Ddate1 As String
    Public lin_i1 As Integer
    Public moubb198 As String
    Public acc_code As String
    Public acc_code1 As String
    Public path_drarador As String
    Public txt_sms_l As Decimal
    Public txt_sms_l1 As Decimal
    Public add1 As String
    Public CHK01 As String
    Public lode_pic_120_1 As String
    Public lode_pic_120_2 As String
    Public f242_mhm As String
    Public f242_mhm1 As String
    Public f242_mhm2 As String
    Public f242_mhm3 As String
    Public f242_mhm4 As String
    Public f242_mhm5 As String
    Public win_ver_01 As String
    Public win_ver_02 As String
    Public win_ver_03 As String
    Public nlss3 As Integer
    Public miladi_date As String
    Public Hijri_date As String
    Public towak1 As String
    Public towak, kyky, TxxTT As String
    Public acc_code2 As String
    Public acc_code3 As String
    Public acc_code4 As String
    Public acc_code5 As String
    Public acc_code6 As String
    Public acc_code7 As String
    Public acc_code8 As String
    Public acc_code9 As String
    Public acc_code10 As String
    Public acc_code11 As String
    Public acc_code12 As String
    Public acc_code13 As String
    Public acc_code14 As String
    Public acc_code15 As String
    Public acc_code16 As String
    Public acc_code17 As String
    Public acc_code18 As String
    Public acc_code19 As String
    Public acc_code20 As String
    Public comp_name As String = ""
    Public Master_acc_code As String = ""
    Public acc_server As Integer = 1
    Public close_ii As Integer = 1
    Public possss As Integer = 0
#Region "Language Stuff"
    Public c_code As Integer = 1
    Public nafz As Integer = 0
    Public AppLang As AppLangEnm = AppLangEnm.English

    Public Enum AppLangEnm As Integer
        Arabic = 0
        English = 1
    End Enum

    Public SettingsKey As String = "Software\Example Vendor\List Folder Tree"
#End Region
    ' =======================================================================================
    Public Function decm02(ByVal t1 As String)
        Dim tx1 As String
        Dim t2 As String
        Dim a1, tx2, tx3, tx4, tx7 As String
        Dim count1, count2 As Integer

        ' One-character inputs return Nothing before any scan, even a digit such as "7".
        If t1.Length = 1 Then
            Exit Function
        End If

        If Val(t1) = 0 Then
            Exit Function
        End If

        ' With countn in n1 to n5 the scan stops at the first dot; every character before it sets
        ' tx7 to "0", which is what remains when no dot follows.
        For count1 = 0 To t1.Length - 1
            tx1 = t1.Substring(count1, 1)
            If tx1 = "." Then
                tx2 = t1.Substring(0, count1)
                ' tx3 is the count of characters after the dot; it is stored as text and converted
                ' back to an integer by the Substring call that follows.
                tx3 = t1.Length - (count1 + 1)
                tx4 = t1.Substring(count1 + 1, tx3)
                If countn = "n1" Then
                    If tx4.Length >= 5 Then
                        tx7 = tx4.Substring(4, 1)
                    ElseIf tx4.Length >= 4 Then
                        tx7 = tx4.Substring(3, 1)
                    ElseIf tx4.Length >= 3 Then
                        tx7 = tx4.Substring(2, 1)
                    ElseIf tx4.Length >= 2 Then
                        tx7 = tx4.Substring(1, 1)
                    ElseIf tx4.Length >= 1 Then
                        tx7 = tx4.Substring(0, 1)
                    End If
                    Exit For
                ElseIf countn = "n2" Then
                    If tx4.Length >= 5 Then
                        tx7 = tx4.Substring(4, 1)
                    ElseIf tx4.Length >= 4 Then
                        tx7 = tx4.Substring(3, 1)
                    ElseIf tx4.Length >= 3 Then
                        tx7 = tx4.Substring(2, 1)
                    ElseIf tx4.Length >= 2 Then
                        tx7 = tx4.Substring(1, 1)
                    ElseIf tx4.Length >= 1 Then
                        tx7 = tx4.Substring(0, 1)
                    End If
                    Exit For
                ElseIf countn = "n3" Then
                    If tx4.Length >= 5 Then
                        tx7 = tx4.Substring(4, 1)
                    ElseIf tx4.Length >= 4 Then
                        tx7 = tx4.Substring(3, 1)
                    ElseIf tx4.Length >= 3 Then
                        tx7 = tx4.Substring(2, 1)
                    ElseIf tx4.Length >= 2 Then
                        tx7 = tx4.Substring(1, 1)
                    ElseIf tx4.Length >= 1 Then
                        tx7 = tx4.Substring(0, 1)
                    End If
                    Exit For
                ElseIf countn = "n4" Then
                    If tx4.Length >= 5 Then
                        tx7 = tx4.Substring(4, 1)
                    ElseIf tx4.Length >= 4 Then
                        tx7 = tx4.Substring(3, 1)
                    ElseIf tx4.Length >= 3 Then
                        tx7 = tx4.Substring(2, 1)
                    ElseIf tx4.Length >= 2 Then
                        tx7 = tx4.Substring(1, 1)
                    ElseIf tx4.Length >= 1 Then
                        tx7 = tx4.Substring(0, 1)
                    End If
                    Exit For
                ElseIf countn = "n5" Then
                    If tx4.Length >= 5 Then
                        tx7 = tx4.Substring(4, 1)
                    ElseIf tx4.Length >= 4 Then
                        tx7 = tx4.Substring(3, 1)
                    ElseIf tx4.Length >= 3 Then
                        tx7 = tx4.Substring(2, 1)
                    ElseIf tx4.Length >= 2 Then
                        tx7 = tx4.Substring(1, 1)
                    ElseIf tx4.Length >= 1 Then
                        tx7 = tx4.Substring(0, 1)
                    End If
                    Exit For
                End If
            Else
                tx7 = 0
            End If
        Next
        decm02 = tx7
    End Function
    ''' <summary>
    ''' Cuts t1 to the number of fraction digits countn asks for, n1 to n5 meaning one to five,
    ''' without rounding, and returns the result as a Decimal. "12.3456" under n2 keeps tx2 "12" and
    ''' tx6 "34", giving 12.34; under n5 all four digits stay, giving 12.3456. A one-character input
    ''' is converted as it is, a zero-valued one returns 0, and text with no dot or with countn
    ''' outside n1 to n5 is converted whole.
    ''' </summary>
    Public Function decm01(ByVal t1 As String)
        Dim tx1 As String
        Dim t2 As String
        Dim a1, tx2, tx3, tx4, tx5, tx6 As String
        Dim count1, count2 As Integer
        Dim x1 As Decimal


        If t1.Length = 1 Then
            ' A single character that is not a number, such as "-", fails this conversion, and the
            ' exception reaches the caller because decm01 has no Try.
            x1 = t1
            decm01 = x1
            Exit Function
        End If

        If Val(t1) = 0 Then
            decm01 = x1
            Exit Function
        End If
        ' Before the dot each character converts the whole of t1 into x1, so text that Val reads
        ' as non-zero but that is not a valid Decimal, such as "5kg", throws at the first
        ' character.
        For count1 = 0 To t1.Length - 1
            tx1 = t1.Substring(count1, 1)
            If tx1 = "." Then
                tx2 = t1.Substring(0, count1)
                tx3 = t1.Length - (count1 + 1)
                tx4 = t1.Substring(count1 + 1, tx3)
                If countn = "n1" Then
                    If tx4.Length >= 5 Then
                        tx6 = tx4.Substring(0, 1)
                        ' The joined text goes through the current culture's Decimal conversion,
                        ' so results assume a culture whose decimal separator is the dot searched
                        ' for above.
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 4 Then
                        tx6 = tx4.Substring(0, 1)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 3 Then
                        tx6 = tx4.Substring(0, 1)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 2 Then
                        tx6 = tx4.Substring(0, 1)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 1 Then
                        tx6 = tx4.Substring(0, 1)
                        x1 = tx2 & "." & tx6
                    End If
                    Exit For
                ElseIf countn = "n2" Then
                    If tx4.Length >= 5 Then
                        tx6 = tx4.Substring(0, 2)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 4 Then
                        tx6 = tx4.Substring(0, 2)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 3 Then
                        tx6 = tx4.Substring(0, 2)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 2 Then
                        tx6 = tx4.Substring(0, 2)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 1 Then
                        tx6 = tx4.Substring(0, 1)
                        x1 = tx2 & "." & tx6
                    End If
                    Exit For
                ElseIf countn = "n3" Then
                    If tx4.Length >= 5 Then
                        tx6 = tx4.Substring(0, 3)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 4 Then
                        tx6 = tx4.Substring(0, 3)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 3 Then
                        tx6 = tx4.Substring(0, 3)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 2 Then
                        tx6 = tx4.Substring(0, 2)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 1 Then
                        tx6 = tx4.Substring(0, 1)
                        x1 = tx2 & "." & tx6
                    End If
                    Exit For
                ElseIf countn = "n4" Then
                    If tx4.Length >= 5 Then
                        tx6 = tx4.Substring(0, 4)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 4 Then
                        tx6 = tx4.Substring(0, 4)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 3 Then
                        tx6 = tx4.Substring(0, 3)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 2 Then
                        tx6 = tx4.Substring(0, 2)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 1 Then
                        tx6 = tx4.Substring(0, 1)
                        x1 = tx2 & "." & tx6
                    End If
                    Exit For
                ElseIf countn = "n5" Then
                    If tx4.Length >= 5 Then
                        tx6 = tx4.Substring(0, 5)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 4 Then
                        tx6 = tx4.Substring(0, 4)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 3 Then
                        tx6 = tx4.Substring(0, 3)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 2 Then
                        tx6 = tx4.Substring(0, 2)
                        x1 = tx2 & "." & tx6
                    ElseIf tx4.Length >= 1 Then
                        tx6 = tx4.Substring(0, 1)
                        x1 = tx2 & "." & tx6
                    End If
                    Exit For
                End If
            Else
                x1 = t1
            End If
        Next
        decm01 = x1
    End Function
    ''' <summary>
    ''' Runs "update table_name set t1 = t2, t3 = t4, t5 = t6, t7 = t8 where t9 = t10" on CSUD, with
    ''' odd arguments as column names and even ones as values. The names are placed in the SQL text
    ''' as given, so they must be real column identifiers; the values are parameters, Nothing being
    ''' sent as an empty string. A WHERE value that matches no row changes nothing and shows no
    ''' message, and every matching row is changed.
    ''' </summary>
    Public Sub update_record4cw(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String _
     , ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        Dim mSQL As String
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim objCmd As SqlClient.SqlCommand

        mSQL = "update " & table_name & " set " & t1 & " = @t2 ," & t3 & " = @t4," & t5 & " = @t6," & t7 & " = @t8 where " & t9 & " = @t10"
        objCmd = New SqlClient.SqlCommand(mSQL, oCmd.Connection)
        objCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        objCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        objCmd.Parameters.AddWithValue("@t6", If(t6, ""))
        objCmd.Parameters.AddWithValue("@t8", If(t8, ""))
        objCmd.Parameters.AddWithValue("@t10", If(t10, ""))
        ' Open sits inside Try, so a bad connection string and a failing statement both end in the
        ' same A5119 message and the caller carries on as if the update ran.
        Try
            oCmd.Connection.Open()
            objCmd.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5119")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as update_record4cw with three set pairs: t1, t3 and t5 are set to t2, t4 and
    ''' t6 on the rows where t7 equals t8. Failures surface only as the A5108 message.
    ''' </summary>
    Public Sub update_record3cw(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String _
     , ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)
        Dim mSQL As String
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim objCmd As SqlClient.SqlCommand

        mSQL = "update " & table_name & " set " & t1 & " = @t2 ," & t3 & " = @t4," & t5 & " = @t6 where " & t7 & " = @t8"
        objCmd = New SqlClient.SqlCommand(mSQL, oCmd.Connection)
        objCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        objCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        objCmd.Parameters.AddWithValue("@t6", If(t6, ""))
        objCmd.Parameters.AddWithValue("@t8", If(t8, ""))
        Try
            oCmd.Connection.Open()
            objCmd.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5108")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Two-column form of the same update: t1 = t2 and t3 = t4 where t5 = t6, with failures shown
    ''' as A4979 and not passed on.
    ''' </summary>
    Public Sub update_record2cw(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String _
                       , ByVal t5 As String, ByVal t6 As String)
        Dim mSQL As String
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim objCmd As SqlClient.SqlCommand

        mSQL = "update " & table_name & " set " & t1 & " = @t2 ," & t3 & " = @t4 where " & t5 & " = @t6"
        objCmd = New SqlClient.SqlCommand(mSQL, oCmd.Connection)
        objCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        objCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        objCmd.Parameters.AddWithValue("@t6", If(t6, ""))
        Try
            oCmd.Connection.Open()
            objCmd.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4979")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Single-column form: sets t1 to t2 on the rows where t3 equals t4. Values go as text, so SQL
    ''' Server converts them to the column types and a value that cannot be converted ends in the
    ''' A5126 message.
    ''' </summary>
    Public Sub update_record1cw(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Dim mSQL As String
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim objCmd As SqlClient.SqlCommand

        mSQL = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
        objCmd = New SqlClient.SqlCommand(mSQL, oCmd.Connection)
        objCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        objCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            objCmd.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5126")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the date into the shared date2 as year/month/day with day and month padded to two
    ''' digits, and returns Nothing, so callers read date2 afterwards. Day "5", month "12" and a
    ''' year Y give "Y/12/05". Parts must be unpadded numbers: "05" is below 10 and becomes "005",
    ''' and non-numeric text makes CDbl throw to the caller.
    ''' </summary>
    Public Function For_date(ByVal d100 As String, ByVal m100 As String, ByVal y100 As String)

        If CDbl(d100) < 10 Then
            d100 = "0" & d100
        End If
        If CDbl(m100) < 10 Then
            m100 = "0" & m100
        End If
        date2 = y100 & "/" & m100 & "/" & d100
    End Function
    ''' <summary>
    ''' Sets the shared Tdatet to hours:minutes with both parts padded to two digits, so ("7", "5")
    ''' gives "07:05". Like For_date it returns Nothing and expects unpadded numeric text.
    ''' </summary>
    Public Function For_time(ByVal h400 As String, ByVal m400 As String)
        If CDbl(m400) < 10 Then
            m400 = "0" & m400
        End If
        If CDbl(h400) < 10 Then
            h400 = "0" & h400
        End If
        Tdatet = h400 & ":" & m400
    End Function
    ''' <summary>
    ''' Turns free text into a table name: it drops spaces (code 32), double quotes (code 34),
    ''' single quotes and the punctuation listed below, then prefixes a_ when the result starts with
    ''' a digit, so "12 Nails" becomes "a_12Nails". Empty input returns Nothing. One call can leave
    ''' some characters behind, which is why Get_t and Up_date_mat apply it three times in a row.
    ''' </summary>
    Public Function Modify_table(ByVal table_name As String) As String
        Dim Num1 As Integer
        Dim Number1 As Integer
        Dim I As Integer
        Dim St As String
        Dim Hmza As Integer
        If Not table_name = "" Then
            ' Num1 is the length after Trim while both loops index the untrimmed text, so leading
            ' or trailing spaces shift the range that is checked.
            Num1 = table_name.Trim.Length
            ' First pass only counts the removable characters, so the removal pass can shorten its
            ' range by that count and stay inside the string as it shrinks.
            For Number1 = 0 To (Num1 - 1)
                If Asc(table_name.Substring(Number1, 1)) = 32 Or table_name.Substring(Number1, 1) = "'" Or table_name.Substring(Number1, 1) = "=" Or table_name.Substring(Number1, 1) = "/" Or table_name.Substring(Number1, 1) = "\" Or table_name.Substring(Number1, 1) = "|" Or table_name.Substring(Number1, 1) = "+" Or table_name.Substring(Number1, 1) = ")" Or table_name.Substring(Number1, 1) = "(" Or table_name.Substring(Number1, 1) = "*" Or table_name.Substring(Number1, 1) = "&" Or table_name.Substring(Number1, 1) = "^" Or table_name.Substring(Number1, 1) = "%" Or table_name.Substring(Number1, 1) = "$" Or table_name.Substring(Number1, 1) = "#" Or table_name.Substring(Number1, 1) = "@" Or table_name.Substring(Number1, 1) = "!" Or table_name.Substring(Number1, 1) = "~" Or table_name.Substring(Number1, 1) = "-" Or table_name.Substring(Number1, 1) = "." Or Asc(table_name.Substring(Number1, 1)) = 34 Then
                    Hmza = Hmza + 1
                End If
            Next
            ' The index is not moved back after a removal, so the character that slides into that
            ' position is not checked: for "ab--cd" this pass removes one dash and returns
            ' "ab-cd", and the next call removes the other.
            For Number1 = 0 To Num1 - (Hmza + 1)
                If Asc(table_name.Substring(Number1, 1)) = 32 Or table_name.Substring(Number1, 1) = "'" Or table_name.Substring(Number1, 1) = "=" Or table_name.Substring(Number1, 1) = "/" Or table_name.Substring(Number1, 1) = "\" Or table_name.Substring(Number1, 1) = "|" Or table_name.Substring(Number1, 1) = "+" Or table_name.Substring(Number1, 1) = ")" Or table_name.Substring(Number1, 1) = "(" Or table_name.Substring(Number1, 1) = "*" Or table_name.Substring(Number1, 1) = "&" Or table_name.Substring(Number1, 1) = "^" Or table_name.Substring(Number1, 1) = "%" Or table_name.Substring(Number1, 1) = "$" Or table_name.Substring(Number1, 1) = "#" Or table_name.Substring(Number1, 1) = "@" Or table_name.Substring(Number1, 1) = "!" Or table_name.Substring(Number1, 1) = "~" Or table_name.Substring(Number1, 1) = "-" Or table_name.Substring(Number1, 1) = "." Or Asc(table_name.Substring(Number1, 1)) = 34 Then
                    table_name = table_name.Remove(Number1, 1)
                End If
            Next
            St = table_name.Substring(0, 1)
            ' AscW 48 to 57 are the digits 0 to 9, so only a leading digit triggers the a_ prefix;
            ' a leading letter or other character leaves the name as it is.
            If AscW(St) >= 48 And AscW(St) <= 57 Then
                table_name = "a_" & table_name
            End If
            Modify_table = table_name
        End If
    End Function
    ''' <summary>
    ''' Puts img in box and disposes the image it replaces. The preview box takes img when it was
    ''' showing the replaced image.
    ''' </summary>
    Public Sub SwapImage(box As PictureBox, preview As PictureBox, img As Image)
        Dim old As Image = box.Image
        box.Image = img
        If old IsNot Nothing Then
            If preview.Image Is old Then preview.Image = img
            ' The old image is disposed only after both boxes point at img, so neither box is left
            ' painting a disposed image.
            old.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Left-pads the trimmed text with zeros to eight characters: "42" gets six zeros and becomes
    ''' "00000042". The For bound is evaluated once before the first pass, so prepending does not
    ''' change the count, and text of eight or more characters comes back trimmed but otherwise
    ''' unchanged.
    ''' </summary>
    Public Function Modify_num(ByVal old_num As String) As String
        Dim St2 As Integer
        old_num = old_num.TrimStart
        old_num = old_num.TrimEnd
        For St2 = 0 To 8 - old_num.ToString.Trim.Length - 1
            old_num = "0" & old_num
        Next St2
        Return old_num
    End Function
    ''' <summary>
    ''' Reverses Modify_num by stripping leading zeros, at most nine because the loop runs nine
    ''' times: "00000042" gives "42", nine zeros give an empty string and ten zeros leave "0".
    ''' Trimming comes first, so spaces before the zeros do not block the stripping.
    ''' </summary>
    Public Function Min_num(ByVal old_num As String) As String
        Dim St2 As Integer
        old_num = old_num.TrimStart
        old_num = old_num.TrimEnd
        For St2 = 0 To 8
            If old_num.Length > 0 AndAlso old_num.Substring(0, 1) = "0" Then
                old_num = old_num.Substring(1, old_num.Length - 1)
            End If
        Next St2
        Return old_num
    End Function
    ''' <summary>
    ''' Reads the machine key (Get_EveryThing1) before the codes of a registration for owner and serial
    ''' are checked; the check itself is In_code1's.
    ''' </summary>
    Public Function Get_EveryThing(ByVal owner As String, ByVal serial As String)
        Get_EveryThing = Get_EveryThing1()
    End Function
    ''' <summary>
    ''' Builds the machine key as the processor id followed by the baseboard serial, both read
    ''' through WMI, and leaves the whole in f_disk and the parts in f_disk1 and f_disk2. On an
    ''' exception it shows A5696 and returns Nothing, and the fields not yet assigned keep their
    ''' earlier values.
    ''' </summary>
    Public Function Get_EveryThing1()

        Try
            t_da50 = F_01()
            t_da51 = F_02()
            t_da52 = t_da50 + t_da51
            f_disk = t_da52
            f_disk1 = t_da50
            f_disk2 = t_da51
            Get_EveryThing1 = t_da52

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5696")
        End Try
    End Function
    ''' <summary>
    ''' Queries Win32_Processor and returns the first non-empty ProcessorId, scanning each property
    ''' of each processor by name. With no such value it returns Nothing, and because the Catch is
    ''' empty any WMI failure also ends in Nothing rather than a message.
    ''' </summary>
    Public Function F_01() As String
        Try
            Dim mc As System.Management.ManagementObjectSearcher
            Dim objMOS As System.Management.ManagementObject
            mc = New System.Management.ManagementObjectSearcher("select * from Win32_Processor")
            For Each objMOS In mc.Get
                Dim a1 As System.Management.PropertyData
                For Each a1 In objMOS.Properties
                    If Not a1.Value Is Nothing Then
                        If Not a1.Value.ToString = "" Then
                            If a1.Name = "ProcessorId" Then
                                Return (a1.Value.ToString)
                            End If
                        End If
                    End If
                Next a1
            Next objMOS
            Return (Nothing)
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Same search on Win32_BaseBoard for SerialNumber. mc is declared as Object, so mc.Get is
    ''' resolved at run time; the result is Nothing when no board reports a non-empty serial or when
    ''' WMI fails.
    ''' </summary>
    Public Function F_02() As String
        Try
            Dim m_serialNumber As String = Nothing
            Dim mc As Object
            Dim objMOS As System.Management.ManagementObject
            mc = New System.Management.ManagementObjectSearcher("select * from Win32_BaseBoard")
            For Each objMOS In mc.Get
                Dim a3 As System.Management.PropertyData
                For Each a3 In objMOS.Properties
                    If Not a3.Value Is Nothing Then
                        If Not a3.Value.ToString = "" Then
                            If a3.Name = "SerialNumber" Then
                                m_serialNumber = a3.Value.ToString
                                Return (m_serialNumber)
                            End If
                        End If
                    End If
                Next a3
            Next objMOS
            Return (m_serialNumber)
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Fills Proc_Serial, HDD_Serial and Customer_Name with digit strings built from character
    ''' codes, and returns Nothing. The processor part comes from proc and the disk part from the
    ''' shared HDD_Seria, three characters each, while the name part takes two characters of na.
    ''' Inputs shorter than that make Substring throw to the caller, since there is no Try.
    ''' </summary>
    Public Function Decod(ByVal proc As String, ByVal hdd As String, ByVal na As String)
        Dim Counter As Integer
        Dim d As String
        Dim e As String
        Dim h As String
        ' The outputs are cleared first because each loop appends to them; without this a second
        ' call would extend the previous results.
        HDD_Serial = ""
        Proc_Serial = ""
        Customer_Name = ""
        For Counter = 0 To 2
            d = proc.Substring(Counter * 1, 1)
            ' Each character gives its code plus five times its index. A sum of exactly 100
            ' becomes "00" and a larger one loses 100 and is padded to two digits, so "A" at index
            ' 0 gives "65" and a character of code 105 at index 1 gives 110, stored as "10".
            d = Asc(d) + 5 * Counter
            If d = "100" Then
                d = "00"
            ElseIf Val(d) > 100 Then
                d = Val(d) - 100
                If d.Length = 1 Then d = "0" + d
            End If
            Proc_Serial = Proc_Serial + d
        Next Counter
        For Counter = 0 To 2
            e = HDD_Seria.Substring(Counter * 1, 1)
            e = Asc(e) + 5 * Counter
            If e = "100" Then
                e = "00"
            ElseIf Val(e) > 100 Then
                e = Val(e) - 100
                If e.Length = 1 Then e = "0" + e
            End If
            HDD_Serial = HDD_Serial + e
        Next Counter
        For Counter = 0 To 1
            h = na.Substring(Counter * 1, 1)
            ' Each name character adds its code plus 125 for index 0 and plus 250 for index 1,
            ' with no reduction, so "A" then "B" give "190" and "316".
            h = Asc(h)
            h = Val(h) + 125 + (125 * Counter)
            Customer_Name = Customer_Name + h
        Next Counter
    End Function
    Public jawab1 As String
    Public rakm As Integer
    ''' <summary>
    ''' Stores nag and num1 in the shared jawab1 and rakm for later readers, and returns num1
    ''' unchanged.
    ''' </summary>
    Public Function Jawab(ByVal nag As String, ByVal num1 As Integer)
        jawab1 = nag
        rakm = num1
        Jawab = rakm
    End Function
    ''' <summary>
    ''' Checks five registration codes against the shared reference what20 and returns 0 when they
    ''' agree and 1 otherwise; five empty codes also return 1. Before comparing it sets cb3 from the
    ''' last character of r_num1 and builds ll from three characters of r_num5, then In_code2
    ''' compares ll with the last three characters of what20. The codes are copied to qe through qa
    ''' only after the check.
    ''' </summary>
    Public Function In_code1(ByVal r_num1 As String, ByVal r_num2 As String, ByVal r_num3 As String, ByVal r_num4 As String, ByVal r_num5 As String) As Integer
        Dim how1, how2, how3, how4, how5 As String
        If r_num1 = "" And r_num2 = "" And r_num3 = "" And r_num4 = "" And r_num5 = "" Then
            In_code1 = 1
        Else
            ' r_num1 must be non-empty here even if only another code was filled, and its last
            ' character must be a digit; otherwise Substring or the numeric comparison throws to
            ' the caller.
            kvr = r_num1.Substring(r_num1.Length - 1, 1)
            If kvr = 3 Or kvr = 4 Then
                cb3 = 0
            ElseIf kvr = 5 Or kvr = 6 Then
                cb3 = 1
            ElseIf kvr = 7 Or kvr = 8 Then
                cb3 = 2
            End If
            how1 = r_num2.Substring(r_num2.Length - 5, 1)
            how2 = r_num2.Substring(r_num2.Length - 1, 1)
            how3 = how2 & how1
            how4 = r_num5.Substring(0, 1)
            how5 = r_num5.Substring(r_num5.Length - 3, 1)
            ' r_num5 needs at least three characters: ll is its second-to-last character, then its
            ' first, then its third-to-last, in that order.
            ll = r_num5.Substring(r_num5.Length - 2, 1) + how4 + how5
            ' what20 must hold at least three characters before this call, or Substring throws.
            ln = what20.Substring(what20.Length - 3, 3)
            In_code1 = In_code2()
            qe = r_num1
            qd = r_num2
            qc = r_num3
            qb = r_num4
            qa = r_num5
        End If
    End Function
    ''' <summary>
    ''' Returns 0 when the stored registration parts match the reference values and 1 otherwise,
    ''' reading reg_num2, reg_num4, reg_num5, what1, what2 and what3 from shared fields. All three
    ''' tests must hold: the last character of reg_num4 against the second-to-last of what1, three
    ''' characters of reg_num2 against what2, and two of reg_num5 against what3. The character taken
    ''' from what1 is also left in wwww.
    ''' </summary>
    Public Function In_code(ByVal new_num1 As String, ByVal new_num2 As String, ByVal new_num3 As String, ByVal new_num4 As String, ByVal new_num5 As String) As Integer
        Dim how1, how2, dgp, mhm4, mhm5, mhm6 As String
        wwww = what1.Substring(what1.Length - 2, 1)
        dgp = reg_num4.Substring(reg_num4.Length - 1, 1)
        ' how1 is reg_num2's second-to-last character, then its first, then its third-to-last;
        ' how2 is reg_num5's last character followed by its fifth-from-last.
        how1 = reg_num2.Substring(reg_num2.Length - 2, 1) + reg_num2.Substring(0, 1) + reg_num2.Substring(reg_num2.Length - 3, 1)
        how2 = reg_num5.Substring(reg_num5.Length - 1, 1) + reg_num5.Substring(reg_num5.Length - 5, 1)
        If dgp = wwww And how1 = what2 And how2 = what3 Then
            In_code = 0
        Else
            In_code = 1
        End If
        In_code = In_code
    End Function
    ''' <summary>
    ''' Switches the active keyboard layout to the installed input language for culName. CultureInfo
    ''' throws for a culture name it does not recognise, and the exception reaches the caller.
    ''' </summary>
    Public Sub SetKeyboardLanguage(ByVal culName As String)
        System.Windows.Forms.InputLanguage.CurrentInputLanguage = _
                  System.Windows.Forms.InputLanguage.FromCulture( _
                  New System.Globalization.CultureInfo(culName))
    End Sub
    ''' <summary>
    ''' Passes the date text through unchanged, so any reformatting a caller needs must be done
    ''' before or after this call.
    ''' </summary>
    Public Function Modify_date(ByVal val_date As String) As String
        Return val_date
    End Function
    ''' <summary>
    ''' Compares ll with ln and returns 0 when they are equal, 1 otherwise; it relies on In_code1
    ''' having set both just before.
    ''' </summary>
    Public Function In_code2()
        If ll = ln Then
            In_code2 = 0
        Else
            In_code2 = 1
        End If
    End Function
    ''' <summary>
    ''' Finds a material in treetable1 and returns its mcom cleaned three times by Modify_table, the
    ''' name of that material's own movement table. t2 = 1 searches mnumber, then trem10, then
    ''' trem11, stopping at the first column that matches; t2 = 2 searches mname and t2 = 3 mcom.
    ''' When several rows match, the last one returned is used. No match shows a message naming t1
    ''' and returns Nothing, and any other t2 returns Nothing with no message.
    ''' </summary>
    Public Function Get_t(ByVal t1 As String, ByVal t2 As Integer)
        Dim mSQL As String
        Dim count1 As Integer
        Dim data_adapter As SqlClient.SqlDataAdapter
        Dim data_set As DataSet
        Dim data_row As DataRow
        Dim kk As Integer
        Try
            If t2 = 1 Then
                mSQL = "select * from treetable1 where mnumber = @t1 "
                data_adapter = New SqlClient.SqlDataAdapter(mSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_set = New DataSet
                data_adapter.Fill(data_set)
                ' kk is the index of the last matching row and is -1 when nothing matched.
                kk = data_set.Tables(0).Rows.Count - 1
                If kk >= 0 Then
                    data_row = data_set.Tables(0).Rows(kk)
                    ' A NULL mcom cannot be converted to text for Modify_table; the error ends in
                    ' the A2400 message and the function returns Nothing.
                    Get_t = Modify_table(Modify_table(Modify_table(data_row("mcom"))))
                    Exit Function

                Else
                    mSQL = "select * from treetable1 where trem10 = @t1 "
                    data_adapter = New SqlClient.SqlDataAdapter(mSQL, CSUD)
                    data_adapter.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                    data_set = New DataSet
                    data_adapter.Fill(data_set)
                    kk = data_set.Tables(0).Rows.Count - 1
                    If kk >= 0 Then
                        data_row = data_set.Tables(0).Rows(kk)
                        Get_t = Modify_table(Modify_table(Modify_table(data_row("mcom"))))
                        Exit Function

                    Else
                        mSQL = "select * from treetable1 where trem11 = @t1 "
                        data_adapter = New SqlClient.SqlDataAdapter(mSQL, CSUD)
                        data_adapter.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set = New DataSet
                        data_adapter.Fill(data_set)
                        kk = data_set.Tables(0).Rows.Count - 1
                        If kk >= 0 Then
                            data_row = data_set.Tables(0).Rows(kk)
                            Get_t = Modify_table(Modify_table(Modify_table(data_row("mcom"))))
                            Exit Function

                        Else
                            MsgBox(t1 & " جدول المادة غير متوفر الرجاء التأكد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            Get_t = Nothing
                            Exit Function

                        End If
                    End If
                End If
            ElseIf t2 = 2 Then
                mSQL = "select * from treetable1 where mname = @t1 "
                data_adapter = New SqlClient.SqlDataAdapter(mSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_set = New DataSet
                data_adapter.Fill(data_set)
                kk = data_set.Tables(0).Rows.Count - 1
                If kk >= 0 Then
                    data_row = data_set.Tables(0).Rows(kk)
                    Get_t = Modify_table(Modify_table(Modify_table(data_row("mcom"))))
                    Exit Function

                Else
                    MsgBox(t1 & " جدول المادة غير متوفر الرجاء التأكد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Get_t = Nothing
                    Exit Function

                End If
            ElseIf t2 = 3 Then
                mSQL = "select * from treetable1 where mcom = @t1 "
                data_adapter = New SqlClient.SqlDataAdapter(mSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_set = New DataSet
                data_adapter.Fill(data_set)
                kk = data_set.Tables(0).Rows.Count - 1
                If kk >= 0 Then
                    data_row = data_set.Tables(0).Rows(kk)
                    Get_t = Modify_table(Modify_table(Modify_table(data_row("mcom"))))
                    Exit Function

                Else
                    MsgBox(t1 & " جدول المادة غير متوفر الرجاء التأكد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Get_t = Nothing
                    Exit Function

                End If
            End If
        Catch ex As Exception
            ' Errors, including a failed connection, are shown as A2400 and the function returns
            ' Nothing, which callers cannot tell apart from an unknown material.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2400")
        End Try
    End Function
    ''' <summary>
    ''' Inserts ten values positionally into table_name on CSUD, so the table must have exactly ten
    ''' columns in this order, since the statement has no column list. t1 and t3 arrive as integers
    ''' and are sent as text, leaving SQL Server to convert them to the column types; Nothing in a
    ''' text argument becomes an empty string.
    ''' </summary>
    Public Sub Insert_record69(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String _
                    , ByVal t5 As String, ByVal t6 As String, ByVal t7 As String _
                    , ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim mSQL As String
        mSQL = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10)"
        Dim objCmd As New SqlClient.SqlCommand(mSQL, oCmd.Connection)
        objCmd.Parameters.AddWithValue("@t1", CStr(t1))
        objCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        objCmd.Parameters.AddWithValue("@t3", CStr(t3))
        objCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        objCmd.Parameters.AddWithValue("@t5", If(t5, ""))
        objCmd.Parameters.AddWithValue("@t6", If(t6, ""))
        objCmd.Parameters.AddWithValue("@t7", If(t7, ""))
        objCmd.Parameters.AddWithValue("@t8", If(t8, ""))
        objCmd.Parameters.AddWithValue("@t9", If(t9, ""))
        objCmd.Parameters.AddWithValue("@t10", If(t10, ""))
        Try
            oCmd.Connection.Open()
            objCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2846")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Looks up as many as three SMS account logins in tab02 on CSED and, for each, records the
    ''' account's table names and sender name. The first pair, bas242 bound as user and bas241 as
    ''' password, is always checked; the second, bas416 and bas415, only when both are non-empty;
    ''' the third, bas451 and bas450, only when both are non-empty and neither is "0".
    ''' Chk_sms_change reads acc_num afterwards, so this must run first.
    ''' </summary>
    Public Sub Chk_sms_acc()
        Try
            Dim kk1 As Integer
            ' strSQL1, data_adapter1, data_set1 and data_row1 are shared fields, so this method
            ' overwrites whatever another caller left in them.
            strSQL1 = "select * from tab02 where taa11 = @user and taa10 = @pass"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSED)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@user", If(bas242, ""))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@pass", If(bas241, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' No row: the message asks the user to check the internet connection and the login of
            ' that account, in Arabic for close_lan 1 or 3 and in English for 2, and the account's
            ' fields are blanked.
            If kk1 < 0 Then
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التأكد من الاتصال بشبكة الانترنت أو التحقق من اسم المستخدم وكلمة السر لحساب رسائل الجوال الاول", 10, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please make sure internet connection or verify a user name and password for the account SMS", 10, "Warning")
                End If
                acc_num = ""
                send_name = ""
                acc_num = ""
                acc_num1 = ""
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                acc_num = data_row1("taa01")
                send_name = data_row1("taa14")
                acc_num = "A" & data_row1("taa01")
                acc_num1 = "B" & data_row1("taa01")
            End If
            If Not bas415 = "" And Not bas416 = "" Then
                ' The second and third lookups list the password condition first, but parameters
                ' are bound by name, so the order of the two conditions does not change the
                ' result.
                strSQL1 = "select * from tab02 where taa10 = @pass and taa11 = @user"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSED)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@pass", If(bas415, ""))
                data_adapter1.SelectCommand.Parameters.AddWithValue("@user", If(bas416, ""))
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 < 0 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("الرجاء التأكد من الاتصال بشبكة الانترنت أو التحقق من اسم المستخدم وكلمة السر لحساب رسائل الجوال الثاني", 10, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Please make sure internet connection or verify a user name and password for the account SMS", 10, "Warning")
                    End If
                    acc_num2 = ""
                    send_name2 = ""
                    acc_num2 = ""
                    acc_num12 = ""
                ElseIf kk1 = 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    acc_num2 = data_row1("taa01")
                    send_name2 = data_row1("taa14")
                    acc_num2 = "A" & data_row1("taa01")
                    acc_num12 = "B" & data_row1("taa01")
                End If
            End If
            If Not bas450 = "" And Not bas451 = "" Then
                ' The third account is skipped when either field holds "0", in addition to when
                ' either is empty.
                If Not bas450 = "0" And Not bas451 = "0" Then

                    strSQL1 = "select * from tab02 where taa10 = @pass and taa11 = @user"
                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSED)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@pass", If(bas450, ""))
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@user", If(bas451, ""))
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    If kk1 < 0 Then
                        If close_lan = "1" Or close_lan = "3" Then
                            MsgBox("الرجاء التأكد من الاتصال بشبكة الانترنت أو التحقق من اسم المستخدم وكلمة السر لحساب رسائل الجوال الثالث", 10, "تنبيه")
                        ElseIf close_lan = "2" Then
                            MsgBox("Please make sure internet connection or verify a user name and password for the account SMS", 10, "Warning")
                        End If
                        acc_num3 = ""
                        send_name3 = ""
                        acc_num3 = ""
                        acc_num13 = ""
                    ElseIf kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)
                        acc_num3 = data_row1("taa01")
                        send_name3 = data_row1("taa14")
                        acc_num3 = "A" & data_row1("taa01")
                        acc_num13 = "B" & data_row1("taa01")
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3093")
        End Try
    End Sub
    ''' <summary>
    ''' Computes the first SMS account's balance from its own table, named by acc_num, and sets
    ''' bllance_sms to 1 when it is positive. Every row adds taa03 to CreA and taa04 to depA, and
    ''' balance is CreA minus depA: rows with taa03 of 100 and 50 and taa04 of 30 give 120. An empty
    ''' acc_num, an empty table or a balance at or below zero shows the recharge message and sets 0.
    ''' </summary>
    Public Sub Chk_sms_change()
        Try
            Dim count_sms10 As Integer
            If acc_num = "" Then
                balance = 0
            Else
                ' acc_num is placed in the SQL text as a table name; it comes from Chk_sms_acc as
                ' A followed by taa01, so that lookup must have found the account first. strSQL2,
                ' data_adapter2, data_set2, kk2 and data_row2 are shared fields reused here.
                strSQL2 = "select * from " & acc_num & " order by taa05"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSED)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                depA = 0 : CreA = 0 : balance = 0
                For count_sms10 = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(count_sms10)
                    ' A NULL taa03 or taa04 cannot be added to a Decimal, so it ends the loop in
                    ' the A3094 message with balance still 0 and bllance_sms unchanged.
                    depA = depA + data_row2("taa04")
                    CreA = CreA + data_row2("taa03")
                Next
                balance = CreA - depA
            End If
            ' A close_lan other than 1, 2 or 3 skips both the message and the assignment, so
            ' bllance_sms keeps its previous value even when the balance is zero or below.
            If balance <= 0 Then
                If close_lan = "1" Then
                    MsgBox("لايمكن ارسال رسالة تذكير للجوال الرجاء اعادة شحن الرصيد في اقرب وقت", 10, "تنبيه")
                    bllance_sms = 0
                ElseIf close_lan = "2" Then
                    MsgBox("I can not send this message only after recharge", 10, "Warning")
                    bllance_sms = 0
                ElseIf close_lan = "3" Then
                    MsgBox("لايمكن ارسال رسالة تذكير للجوال الرجاء اعادة شحن الرصيد في اقرب وقت", 10, "تنبيه")
                    bllance_sms = 0
                End If
            Else
                bllance_sms = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3094")
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes one material's stock figures from its movement table and writes them into its
    ''' treetable1 row. The material is found by mcom when t2 is 2, or by mnumber, trem10 or trem11
    ''' when t2 is 1, and work continues only when exactly one row matches. The movement table gives
    ''' the last purchase and sale prices and the average, and each store in stores1 then gets its
    ''' own quantity total. Update_record60 stores all of them in one statement keyed by mnumber;
    ''' nothing is written for an unknown or ambiguous material.
    ''' </summary>
    Public Sub Up_date_mat(ByVal t1 As String, ByVal t2 As Integer)
        Dim eh As String
        Dim j As Integer
        Dim data_adapterv As SqlClient.SqlDataAdapter
        Dim data_set31 As DataSet
        Dim data_set30 As DataSet
        Dim data_set32 As DataSet
        Dim data_row31 As DataRow
        Dim data_row30 As DataRow
        Dim strSQL32 As String
        Dim strSQL31 As String
        Dim strSQL30 As String
        Dim count1 As Integer
        Dim kik As Decimal   'كمية الوارد
        Dim mp As Decimal   'متوسط الوارد 
        Dim pay10 As Decimal   'اخر سعر شراء 
        Dim sell19 As Decimal   'اخر سعر بيع 
        Dim mak_m10 As Decimal
        Dim mak_q10 As Decimal
        Dim mak_m20 As Decimal
        Dim mak_q20 As Decimal
        Dim mak_m30 As Decimal   'بداية تحويل
        Dim mak_q30 As Decimal
        Dim mak_m31 As Decimal
        Dim mak_q31 As Decimal
        Dim mak_m32 As Decimal
        Dim mak_q32 As Decimal
        Dim mak_m33 As Decimal
        Dim mak_q33 As Decimal
        Dim mak_m34 As Decimal
        Dim mak_q34 As Decimal
        Dim mak_m35 As Decimal
        Dim mak_q35 As Decimal
        Dim mak_m36 As Decimal
        Dim mak_q36 As Decimal
        Dim mak_m37 As Decimal
        Dim mak_q37 As Decimal
        Dim mak_m38 As Decimal
        Dim mak_q38 As Decimal
        Dim mak_m39 As Decimal
        Dim mak_q39 As Decimal
        Dim mak_m40 As Decimal
        Dim mak_q40 As Decimal
        Dim mak_m41 As Decimal
        Dim mak_q41 As Decimal
        Dim mak_m42 As Decimal
        Dim mak_q42 As Decimal
        Dim mak_m43 As Decimal
        Dim mak_q43 As Decimal
        Dim mak_m44 As Decimal
        Dim mak_q44 As Decimal
        Dim mak_m45 As Decimal
        Dim mak_q45 As Decimal
        Dim mak_m46 As Decimal
        Dim mak_q46 As Decimal
        Dim mak_m47 As Decimal
        Dim mak_q47 As Decimal
        Dim mak_m48 As Decimal
        Dim mak_q48 As Decimal
        Dim mak_m49 As Decimal
        Dim mak_q49 As Decimal
        Dim mak_m50 As Decimal
        Dim mak_q50 As Decimal
        Dim mak_m51 As Decimal
        Dim mak_q51 As Decimal
        Dim mak_m52 As Decimal
        Dim mak_q52 As Decimal
        Dim mak_m53 As Decimal
        Dim mak_q53 As Decimal
        Dim mak_m54 As Decimal
        Dim mak_q54 As Decimal
        Dim mak_m55 As Decimal
        Dim mak_q55 As Decimal
        Dim mak_m56 As Decimal
        Dim mak_q56 As Decimal
        Dim mak_m57 As Decimal
        Dim mak_q57 As Decimal
        Dim mak_m58 As Decimal
        Dim mak_q58 As Decimal
        Dim mak_m59 As Decimal
        Dim mak_q59 As Decimal
        Dim mak_m60 As Decimal
        Dim mak_q60 As Decimal
        Dim mak_m61 As Decimal
        Dim mak_q61 As Decimal
        Dim mak_m62 As Decimal
        Dim mak_q62 As Decimal
        Dim mak_m63 As Decimal
        Dim mak_q63 As Decimal
        Dim mak_m64 As Decimal
        Dim mak_q64 As Decimal
        Dim mak_m65 As Decimal
        Dim mak_q65 As Decimal
        Dim mak_m66 As Decimal
        Dim mak_q66 As Decimal
        Dim mak_m67 As Decimal
        Dim mak_q67 As Decimal
        Dim mak_m68 As Decimal
        Dim mak_q68 As Decimal
        Dim mak_m69 As Decimal
        Dim mak_q69 As Decimal
        Dim mak_m70 As Decimal
        Dim mak_q70 As Decimal
        Dim mak_m71 As Decimal
        Dim mak_q71 As Decimal
        Dim mak_m72 As Decimal
        Dim mak_q72 As Decimal
        Dim mak_m73 As Decimal
        Dim mak_q73 As Decimal
        Dim mak_m74 As Decimal
        Dim mak_q74 As Decimal
        Dim mak_m75 As Decimal
        Dim mak_q75 As Decimal
        Dim mak_m76 As Decimal
        Dim mak_q76 As Decimal
        Dim mak_m77 As Decimal
        Dim mak_q77 As Decimal
        Dim mak_m78 As Decimal
        Dim mak_q78 As Decimal
        Dim mak_m79 As Decimal
        Dim mak_q79 As Decimal
        Dim mak_m80 As Decimal
        Dim mak_q80 As Decimal
        Dim mak_m81 As Decimal
        Dim mak_q81 As Decimal
        Dim mak_m82 As Decimal
        Dim mak_q82 As Decimal
        Dim mak_m83 As Decimal
        Dim mak_q83 As Decimal
        Dim mak_m84 As Decimal
        Dim mak_q84 As Decimal
        Dim mak_m85 As Decimal
        Dim mak_q85 As Decimal
        Dim mak_m86 As Decimal
        Dim mak_q86 As Decimal
        Dim mak_m87 As Decimal
        Dim mak_q87 As Decimal
        Dim mak_m88 As Decimal
        Dim mak_q88 As Decimal
        Dim mak_m89 As Decimal
        Dim mak_q89 As Decimal
        Dim mak_m90 As Decimal
        Dim mak_q90 As Decimal
        Dim sa1 As String
        Dim sa2 As String
        Dim sa3 As String
        Dim sa4 As String
        Dim sa5 As String
        Dim sa6 As String
        Dim it1 As String
        Dim number_t As String
        Try
            data_adapterv = New SqlClient.SqlDataAdapter
            data_set31 = New DataSet
            data_set30 = New DataSet
            data_set32 = New DataSet
            ' t2 is an Integer compared with text here; any value other than 1 or 2 leaves
            ' strSQL31 empty, so the fill below fails into the A4126 message.
            If t2 = "2" Then
                strSQL31 = "select * from treetable1 where mcom = @t1 "
            ElseIf t2 = "1" Then
                strSQL31 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1 "
            End If

            Dim data_adapter_srch As New SqlClient.SqlDataAdapter(strSQL31, CSUD)
            data_adapter_srch.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            Dim data_set_srch As New DataSet()
            data_adapter_srch.Fill(data_set_srch)
            Dim Record_srch As Integer
            Record_srch = data_set_srch.Tables(0).Rows.Count - 1
            ' Record_srch is the last row index, so 0 means exactly one match; no match (-1) or
            ' several matches skip the whole update without a message.
            If Record_srch = 0 Then
                Dim data_row_srch As DataRow
                data_row_srch = data_set_srch.Tables(0).Rows(Record_srch)
                number_t = data_row_srch("mnumber")
                Dim itm_tab As String
                itm_tab = data_row_srch("mcom")
                itm_tab = Modify_table(itm_tab)
                itm_tab = Modify_table(itm_tab)
                itm_tab = Modify_table(itm_tab)
                ' Rows come in bdate then orderz order, so the last row read is the latest
                ' movement and decides mp, and the last qualifying rows decide pay10 and sell19.
                strSQL30 = "select * from " & itm_tab & " order by bdate,orderz "
                Dim data_adapter_srch30 As New SqlClient.SqlDataAdapter(strSQL30, CSUD)
                Dim data_set_srch30 As New DataSet()
                ' A material whose movement table does not exist fails here into the A4126
                ' message, before anything is written.
                data_adapter_srch30.Fill(data_set_srch30)
                Dim Record_srch30 As Integer
                Record_srch30 = data_set_srch30.Tables(0).Rows.Count - 1
                Dim data_row_srch30 As DataRow
                If Record_srch30 >= 0 Then
                    For j = 0 To Record_srch30
                        data_row_srch30 = data_set_srch30.Tables(0).Rows(j)
                        ' kik is a Decimal, so fractional quantities are kept. kik is reset per
                        ' store in the loop below, so only the per-store totals reach the table.
                        kik = kik + Val(data_row_srch30("a_in")) - Val(data_row_srch30("a_out"))
                        ' Rows with no incoming quantity update pay10 from lpay; rows with an
                        ' incoming quantity and no outgoing one update sell19 from lsel; rows
                        ' where both are non-zero change neither price.
                        If Val(data_row_srch30("a_in")) = 0 Then
                            pay10 = Val(data_row_srch30("lpay"))
                        ElseIf Val(data_row_srch30("a_out")) = 0 Then
                            sell19 = Val(data_row_srch30("lsel"))
                        End If
                        If j = Record_srch30 Then
                            mp = Val(data_row_srch30("mmed"))
                            ' mp takes the last row's mmed and passes through Format with countn,
                            ' so under n2 an average of 3.14159 is stored as 3.14.
                            mp = Format(mp, countn)
                        End If
                    Next j
                Else
                    ' A material with no movements gets zero average and prices, but the store
                    ' totals below are still computed and written.
                    kik = 0
                    mp = 0
                    pay10 = 0
                    sell19 = 0
                End If
                ' Stores are taken in snumber order, so a store's position j in this list, not its
                ' number, decides which treetable1 column receives its total.
                strSQL30 = "select * from stores1 order by snumber asc"
                Dim data_adapter_srch3 As New SqlClient.SqlDataAdapter(strSQL30, CSUD)
                Dim data_set_srch3 As New DataSet()
                data_adapter_srch3.Fill(data_set_srch3)
                Dim Record_srch3 As Integer
                Record_srch3 = data_set_srch3.Tables(0).Rows.Count - 1
                Dim data_row_srch3 As DataRow
                If Record_srch3 >= 0 Then
                    For j = 0 To Record_srch3
                        data_row_srch3 = data_set_srch3.Tables(0).Rows(j)
                        it1 = data_row_srch3("sname")
                        kik = 0
                        ' Each store's rows are matched by place equal to the store's sname, so a
                        ' movement whose place text matches no sname is counted in no store.
                        strSQL31 = "select * from " & itm_tab & " where place = @place order by bdate,orderz "
                        data_adapterv = New SqlClient.SqlDataAdapter(strSQL31, CSUD)
                        data_adapterv.SelectCommand.Parameters.AddWithValue("@place", If(it1, ""))
                        data_set31 = New DataSet
                        data_adapterv.Fill(data_set31)
                        Dim Record_31 As Integer
                        Record_31 = data_set31.Tables(0).Rows.Count - 1
                        For count1 = 0 To Record_31
                            data_row31 = data_set31.Tables(0).Rows(count1)
                            kik = kik + Val(data_row31("a_in")) - Val(data_row31("a_out"))
                        Next count1
                        ' Positions 0 and 1 go to mak_m10 and mak_m20, and positions 2 to 34 to
                        ' mak_m30 through mak_m62. A 36th or later store is summed but not stored,
                        ' and mak_m63 is not assigned in this loop, so it is written as 0.
                        If j = 0 Then
                            mak_m10 = kik
                        ElseIf j = 1 Then
                            mak_m20 = kik
                        ElseIf j = 2 Then
                            mak_m30 = kik
                        ElseIf j = 3 Then
                            mak_m31 = kik
                        ElseIf j = 4 Then
                            mak_m32 = kik
                        ElseIf j = 5 Then
                            mak_m33 = kik
                        ElseIf j = 6 Then
                            mak_m34 = kik
                        ElseIf j = 7 Then
                            mak_m35 = kik
                        ElseIf j = 8 Then
                            mak_m36 = kik
                        ElseIf j = 9 Then
                            mak_m37 = kik
                        ElseIf j = 10 Then
                            mak_m38 = kik
                        ElseIf j = 11 Then
                            mak_m39 = kik
                        ElseIf j = 12 Then
                            mak_m40 = kik
                        ElseIf j = 13 Then
                            mak_m41 = kik
                        ElseIf j = 14 Then
                            mak_m42 = kik
                        ElseIf j = 15 Then
                            mak_m43 = kik
                        ElseIf j = 16 Then
                            mak_m44 = kik
                        ElseIf j = 17 Then
                            mak_m45 = kik
                        ElseIf j = 18 Then
                            mak_m46 = kik
                        ElseIf j = 19 Then
                            mak_m47 = kik
                        ElseIf j = 20 Then
                            mak_m48 = kik
                        ElseIf j = 21 Then
                            mak_m49 = kik
                        ElseIf j = 22 Then
                            mak_m50 = kik
                        ElseIf j = 23 Then
                            mak_m51 = kik
                        ElseIf j = 24 Then
                            mak_m52 = kik
                        ElseIf j = 25 Then
                            mak_m53 = kik
                        ElseIf j = 26 Then
                            mak_m54 = kik
                        ElseIf j = 27 Then
                            mak_m55 = kik
                        ElseIf j = 28 Then
                            mak_m56 = kik
                        ElseIf j = 29 Then
                            mak_m57 = kik
                        ElseIf j = 30 Then
                            mak_m58 = kik
                        ElseIf j = 31 Then
                            mak_m59 = kik
                        ElseIf j = 32 Then
                            mak_m60 = kik
                        ElseIf j = 33 Then
                            mak_m61 = kik
                        ElseIf j = 34 Then
                            mak_m62 = kik
                        End If
                    Next j
                Else
                    ' With no stores every per-store slot is zero, so all store columns of the
                    ' material are cleared.
                    mak_m10 = 0
                    mak_m20 = 0
                    mak_m30 = 0
                    mak_m31 = 0
                    mak_m32 = 0
                    mak_m33 = 0
                    mak_m34 = 0
                    mak_m35 = 0
                    mak_m36 = 0
                    mak_m37 = 0
                    mak_m38 = 0
                    mak_m39 = 0
                    mak_m40 = 0
                    mak_m41 = 0
                    mak_m42 = 0
                    mak_m43 = 0
                    mak_m44 = 0
                    mak_m45 = 0
                    mak_m46 = 0
                    mak_m47 = 0
                    mak_m48 = 0
                    mak_m49 = 0
                    mak_m50 = 0
                    mak_m51 = 0
                    mak_m52 = 0
                    mak_m53 = 0
                    mak_m54 = 0
                    mak_m55 = 0
                    mak_m56 = 0
                    mak_m57 = 0
                    mak_m58 = 0
                    mak_m59 = 0
                    mak_m60 = 0
                    mak_m61 = 0
                    mak_m62 = 0
                    mak_m63 = 0
                End If
                If t2 = "1" Then
                ElseIf t2 = "2" Then
                End If
                ' Column map: trem34 first store, trem35 average, trem36 last sale price, trem37
                ' last purchase price, trem41 second store, trem42 to trem55 stores 3 to 16,
                ' trem71 to trem90 stores 17 to 36. A first store with movements in 10, out 3, in
                ' 5 writes 12 to trem34. The Decimals become text in the current culture before
                ' SQL Server converts them back.
                Update_record60("treetable1", "trem34", mak_m10, "trem35", mp, "trem36", sell19 _
                    , "trem37", pay10, "trem41", mak_m20 _
                                 , "trem42", mak_m30, "trem43", mak_m31, "trem44", mak_m32 _
                                 , "trem45", mak_m33, "trem46", mak_m34, "trem47", mak_m35 _
                                 , "trem48", mak_m36, "trem49", mak_m37, "trem50", mak_m38 _
                                 , "trem51", mak_m39, "trem52", mak_m40, "trem53", mak_m41 _
                                 , "trem54", mak_m42, "trem55", mak_m43, "trem71", mak_m44 _
                                 , "trem72", mak_m45, "trem73", mak_m46, "trem74", mak_m47 _
                                 , "trem75", mak_m48, "trem76", mak_m49, "trem77", mak_m50 _
                                 , "trem78", mak_m51, "trem79", mak_m52, "trem80", mak_m53 _
                                 , "trem81", mak_m54, "trem82", mak_m55, "trem83", mak_m56 _
                                 , "trem84", mak_m57, "trem85", mak_m58, "trem86", mak_m59 _
                                 , "trem87", mak_m60, "trem88", mak_m61, "trem89", mak_m62 _
                                 , "trem90", mak_m63, "mnumber", number_t)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4126")
        End Try
    End Sub
    ''' <summary>
    ''' Updates 39 columns of the rows where t79 equals t80: odd-numbered arguments are column names
    ''' placed in the SQL text and even-numbered ones are values bound as parameters. Failures show
    ''' A4127 and are not passed on to the caller.
    ''' </summary>
    Public Sub Update_record60(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String _
                  , ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String _
                  , ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String _
                  , ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String _
                  , ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String _
                  , ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String _
                  , ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String _
                  , ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String _
                  , ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String _
                  , ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String _
                  , ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String _
                  , ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String _
                  , ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String _
                  , ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String _
                  , ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String _
                  , ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String _
                  , ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String _
                  , ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String _
                  , ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String _
                  , ByVal t78 As String, ByVal t79 As String, ByVal t80 As String)
        Dim mSQL0 As String
        Dim p As Integer
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim objCmd As SqlClient.SqlCommand

        mSQL0 = "update " & table_name & " set " & t1 & " = @t2 ," & t3 & " = @t4," & t5 & " = @t6," & t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18," & t19 & " = @t20," & t21 & " = @t22," & t23 & " = @t24," & t25 & " = @t26," & t27 & " = @t28," & t29 & " = @t30," & t31 & " = @t32," & t33 & " = @t34," & t35 & " = @t36," & t37 & " = @t38," & t39 & " = @t40," & t41 & " = @t42," & t43 & " = @t44," & t45 & " = @t46," & t47 & " = @t48," & t49 & " = @t50," & t51 & " = @t52," & t53 & " = @t54," & t55 & " = @t56," & t57 & " = @t58," & t59 & " = @t60," & t61 & " = @t62," & t63 & " = @t64," & t65 & " = @t66," & t67 & " = @t68," & t69 & " = @t70," & t71 & " = @t72," & t73 & " = @t74," & t75 & " = @t76," & t77 & " = @t78 where " & t79 & " = @t80"

        objCmd = New SqlClient.SqlCommand(mSQL0, oCmd.Connection)
        ' vals holds only the even arguments, so position p binds @t((p+1)*2): p = 0 gives @t2 and
        ' p = 39 gives @t80, matching the names in mSQL0. Adding a column pair means changing the
        ' parameter list, the SQL text and this array together.
        Dim vals() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, _
                                t42, t44, t46, t48, t50, t52, t54, t56, t58, t60, t62, t64, t66, t68, t70, t72, t74, t76, t78, t80}
        For p = 0 To vals.Length - 1
            objCmd.Parameters.AddWithValue("@t" & ((p + 1) * 2), If(vals(p), ""))
        Next p
        Try
            oCmd.Connection.Open()
            objCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4127")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub Insert_record_user(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String _
                    , ByVal t5 As String, ByVal t6 As String, ByVal t7 As String _
                    , ByVal t8 As String, ByVal t9 As String, ByVal t10 As String _
                    , ByVal t11 As String, ByVal t12 As String, ByVal t13 As String _
                    , ByVal t14 As String, ByVal t15 As String, ByVal t16 As String _
                    , ByVal t17 As String, ByVal t18 As String, ByVal t19 As String _
                    , ByVal t20 As String, ByVal t21 As String _
                    , ByVal t22 As String, ByVal t23 As String, ByVal t24 As String _
                    , ByVal t25 As String)
        Dim p As Integer
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim mSQL As String
        mSQL = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25)"
        Dim objCmd As New SqlClient.SqlCommand(mSQL, oCmd.Connection)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25}
        For p = 0 To vals.Length - 1
            objCmd.Parameters.AddWithValue("@t" & (p + 1), If(vals(p), ""))
        Next p
        Try
            oCmd.Connection.Open()
            objCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4515")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts 20 positional values into table_name on CSED, the SMS database, unlike the other
    ''' insert helpers which use CSUD. The command text and parameters are set after Open inside
    ''' Try, so a connection failure and a statement failure both end in the A0027 message.
    ''' </summary>
    Public Sub Insert_record1_1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String _
                    , ByVal t5 As String, ByVal t6 As String, ByVal t7 As String _
                    , ByVal t8 As String, ByVal t9 As String, ByVal t10 As String _
                    , ByVal t11 As String, ByVal t12 As String, ByVal t13 As String _
                    , ByVal t14 As String, ByVal t15 As String, ByVal t16 As String _
                    , ByVal t17 As String, ByVal t18 As String, ByVal t19 As String _
                    , ByVal t20 As String)
        Dim p As Integer
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSED)
        Dim cmd_loc As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd_loc.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20)"
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
            For p = 0 To vals.Length - 1
                cmd_loc.Parameters.AddWithValue("@t" & (p + 1), If(vals(p), ""))
            Next p
            cmd_loc.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A0027")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Cuts a Decimal to at most two fraction digits without rounding and returns the text: 12.345
    ''' gives "12.34", 3.5 gives "3.5" and 7 gives "7". CStr writes the current culture's decimal
    ''' separator while only a dot is searched for, so under a culture using a comma the full text
    ''' comes back unchanged.
    ''' </summary>
    Public Function dec_tax(ByVal t1 As Decimal)
        Dim str1 As String
        Dim count1 As Integer
        Dim t2 As String
        Try
            str1 = CStr(t1)
            t2 = str1
            For count1 = 0 To str1.Length - 1

                If str1.Substring(count1, 1) = "." Then
                    t2 = str1.Substring(0, Math.Min(count1 + 3, str1.Length))
                    Exit For

                End If
            Next count1
            dec_tax = t2

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5118")
        End Try
    End Function
    Public m_enable As Integer
    ''' <summary>
    ''' Runs DBCC SHRINKDATABASE on data_name through CSMD, asking SQL Server to leave 5 percent
    ''' free space. A ] in the name is doubled so the bracketed name stays one identifier, and the
    ''' timeout is raised to 1000 seconds so a long shrink is not cut off at the 30-second default;
    ''' failures show A5139.
    ''' </summary>
    Public Sub shrink_data(ByVal data_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSMD)
        Dim cmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Dim mSQL As String
        Try

            oCmd.Connection.Open()

            mSQL = "DBCC SHRINKDATABASE([" & Replace(data_name, "]", "]]") & "], 5)"
            cmd.CommandText = mSQL
            cmd.CommandTimeout = 1000
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5139")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Switches data_name's recovery model to SIMPLE through CSMD, with ] doubled inside the
    ''' brackets. Open runs before Try, so a connection failure throws to the caller while a failing
    ''' ALTER only shows A5148.
    ''' </summary>
    Public Sub RECOVERY_database_Simple(ByVal New_name As String, ByVal t1 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSMD)
        Dim cmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Dim mSQL As String
        oCmd.Connection.Open()
        Try
            mSQL = "ALTER DATABASE [" & Replace(New_name, "]", "]]") & "] SET RECOVERY Simple"
            cmd.CommandText = mSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5148")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as RECOVERY_database_Simple but sets the FULL recovery model; a connection failure
    ''' again reaches the caller and a statement error shows A5152.
    ''' </summary>
    Public Sub RECOVERY_database_Full(ByVal New_name As String, ByVal t1 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSMD)
        Dim cmd As New SqlClient.SqlCommand("", oCmd.Connection)
        Dim mSQL As String
        oCmd.Connection.Open()
        Try
            mSQL = "ALTER DATABASE [" & Replace(New_name, "]", "]]") & "] SET RECOVERY Full"
            cmd.CommandText = mSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5152")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts 150 positional values into table_name on CSUD, so the table must have exactly 150
    ''' columns in this order; failures show A2571 and are not passed on.
    ''' </summary>
    Public Sub Insert_record_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String _
                    , ByVal t5 As String, ByVal t6 As String, ByVal t7 As String _
                    , ByVal t8 As String, ByVal t9 As String, ByVal t10 As String _
                    , ByVal t11 As String, ByVal t12 As String, ByVal t13 As String _
                    , ByVal t14 As String, ByVal t15 As String, ByVal t16 As String _
                    , ByVal t17 As String, ByVal t18 As String, ByVal t19 As String _
                    , ByVal t20 As String, ByVal t21 As String _
                    , ByVal t22 As String, ByVal t23 As String, ByVal t24 As String _
                    , ByVal t25 As String, ByVal t26 As String, ByVal t27 As String _
                    , ByVal t28 As String, ByVal t29 As String, ByVal t30 As String _
                    , ByVal t31 As String, ByVal t32 As String, ByVal t33 As String _
                    , ByVal t34 As String, ByVal t35 As String, ByVal t36 As String _
                    , ByVal t37 As String, ByVal t38 As String, ByVal t39 As String _
                    , ByVal t40 As String, ByVal t41 As String, ByVal t42 As String _
                    , ByVal t43 As String, ByVal t44 As String, ByVal t45 As String _
                    , ByVal t46 As String, ByVal t47 As String, ByVal t48 As String _
                    , ByVal t49 As String, ByVal t50 As String _
                    , ByVal t51 As String, ByVal t52 As String, ByVal t53 As String _
                    , ByVal t54 As String, ByVal t55 As String, ByVal t56 As String _
                    , ByVal t57 As String, ByVal t58 As String, ByVal t59 As String _
                    , ByVal t60 As String, ByVal t61 As String, ByVal t62 As String _
                    , ByVal t63 As String, ByVal t64 As String, ByVal t65 As String _
                    , ByVal t66 As String, ByVal t67 As String, ByVal t68 As String _
                    , ByVal t69 As String, ByVal t70 As String _
                    , ByVal t71 As String, ByVal t72 As String, ByVal t73 As String _
                    , ByVal t74 As String, ByVal t75 As String, ByVal t76 As String _
                    , ByVal t77 As String, ByVal t78 As String, ByVal t79 As String _
                    , ByVal t80 As String, ByVal t81 As String, ByVal t82 As String _
                    , ByVal t83 As String, ByVal t84 As String, ByVal t85 As String _
                    , ByVal t86 As String, ByVal t87 As String, ByVal t88 As String _
                    , ByVal t89 As String, ByVal t90 As String _
                    , ByVal t91 As String, ByVal t92 As String, ByVal t93 As String _
                    , ByVal t94 As String, ByVal t95 As String, ByVal t96 As String _
                    , ByVal t97 As String, ByVal t98 As String, ByVal t99 As String _
                    , ByVal t100 As String, ByVal t101 As String, ByVal t102 As String _
                    , ByVal t103 As String, ByVal t104 As String, ByVal t105 As String _
                    , ByVal t106 As String, ByVal t107 As String, ByVal t108 As String _
                    , ByVal t109 As String, ByVal t110 As String _
                    , ByVal t111 As String, ByVal t112 As String, ByVal t113 As String _
                    , ByVal t114 As String, ByVal t115 As String, ByVal t116 As String _
                    , ByVal t117 As String, ByVal t118 As String, ByVal t119 As String _
                    , ByVal t120 As String, ByVal t121 As String, ByVal t122 As String _
                    , ByVal t123 As String, ByVal t124 As String, ByVal t125 As String _
                    , ByVal t126 As String, ByVal t127 As String, ByVal t128 As String _
                    , ByVal t129 As String, ByVal t130 As String _
                    , ByVal t131 As String, ByVal t132 As String, ByVal t133 As String _
                    , ByVal t134 As String, ByVal t135 As String, ByVal t136 As String _
                    , ByVal t137 As String, ByVal t138 As String, ByVal t139 As String _
                    , ByVal t140 As String, ByVal t141 As String, ByVal t142 As String _
                    , ByVal t143 As String, ByVal t144 As String, ByVal t145 As String _
                    , ByVal t146 As String, ByVal t147 As String, ByVal t148 As String _
                    , ByVal t149 As String, ByVal t150 As String)
        Dim p As Integer
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, _
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, _
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, _
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, _
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, _
            t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, _
            t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140, _
            t141, t142, t143, t144, t145, t146, t147, t148, t149, t150}
        ' The names @t1 to @t150 are generated once and used both in the SQL text and for binding,
        ' so text and parameters line up; names(0) is @t1 and carries t1.
        Dim names(vals.Length - 1) As String
        For p = 0 To vals.Length - 1
            names(p) = "@t" & (p + 1)
        Next p
        Dim mSQL As String
        mSQL = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        Dim objCmd As New SqlClient.SqlCommand(mSQL, oCmd.Connection)
        For p = 0 To vals.Length - 1
            objCmd.Parameters.AddWithValue(names(p), If(vals(p), ""))
        Next p
        Try
            oCmd.Connection.Open()
            objCmd.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2571")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 ... into the row headers of dgv. The new-entry row gets no number.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            dgv.RowHeadersWidth = 62
            Dim rowNumber As Integer = 1
            ' Numbers are written once as text into the header cells; sorting, adding or removing
            ' rows afterwards leaves them out of step until this runs again, and the new-entry row
            ' is passed over without using a number.
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = rowNumber.ToString()
                    rowNumber += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Rows alternate Lavender and Ivory, starting with Lavender at row 0.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim mh As Integer
        Try
            ' Colours are set on the rows present now, with mh tracking whether the previous row
            ' was Lavender; rows added later keep the grid's default colour until the method runs
            ' again.
            For k As Integer = 0 To dgv.Rows.Count - 1
                If k = 0 Then
                    dgv.Rows(0).DefaultCellStyle.BackColor = Color.Lavender
                    mh = 1
                ElseIf mh = 1 Then
                    dgv.Rows(k).DefaultCellStyle.BackColor = Color.Ivory
                    mh = 0
                Else
                    dgv.Rows(k).DefaultCellStyle.BackColor = Color.Lavender
                    mh = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Opens contract t1 in the screen of its kind, as Form108 chooses by taa88: Form110 for a lease
    ''' ("0"), Form144 for a rent contract ("1"), nothing otherwise. The screen gets the number
    ''' through i_contract. Used by Form160 and Form161.
    ''' </summary>
    Public Sub open_contract(ByVal t1 As String)
        Dim ds As New DataSet
        ' Only rows whose taa28 holds the literal marker shown are read, and if several share the
        ' number the last row decides the form. There is no Try, so database errors reach the
        ' caller.
        Dim da As New SqlClient.SqlDataAdapter("select * from drarador012 where taa01 = @taa01 and taa28 = 'رأس' order by taa01", CSUD)
        da.SelectCommand.Parameters.AddWithValue("@taa01", t1 & "")
        da.Fill(ds)
        Dim kk As Integer = ds.Tables(0).Rows.Count - 1
        If kk >= 0 Then
            ' A NULL taa88 makes this comparison throw to the caller, and any value other than "0"
            ' or "1" opens no form and leaves i_contract unchanged.
            If ds.Tables(0).Rows(kk)("taa88") = "0" Then
                Dim f1 As New Form110
                i_contract = t1
                f1.Show()
            ElseIf ds.Tables(0).Rows(kk)("taa88") = "1" Then
                Dim f1 As New Form144
                i_contract = t1
                f1.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds column col of each row that sql selects to a list's items (Form77, Form146).
    ''' </summary>
    Public Sub fill_list(items As ComboBox.ObjectCollection, sql As String, col As String)
        Dim ds As New DataSet
        ' sql runs as given on CSUD with no parameters, and rows are appended to items without
        ' clearing it, so running the same query twice lists each value twice. There is no Try, so
        ' errors reach the caller.
        Dim da As New SqlClient.SqlDataAdapter(sql, CSUD)
        da.Fill(ds)
        For Each r As DataRow In ds.Tables(0).Rows
            items.Add(r(col))
        Next
    End Sub

    ''' <summary>
    ''' Disposes a browser made to send one SMS once its page has loaded. It is disposed through its own
    ''' BeginInvoke, after the event, so a form closed meanwhile does not matter.
    ''' </summary>
    Public Sub Release_when_done(ByVal wb As WebBrowser)
        AddHandler wb.DocumentCompleted, Sub(s As Object, e As WebBrowserDocumentCompletedEventArgs) wb.BeginInvoke(New MethodInvoker(AddressOf wb.Dispose))
    End Sub
End Module
