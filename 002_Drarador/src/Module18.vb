''' <summary>
''' Maps one identifying string to a preset bundle of settings by comparing it exactly against a
''' fixed list of literal keys. The bundle is written into variables declared outside this module
''' rather than returned. The input is first copied into disk_f, then an If/ElseIf chain runs the
''' assignments of the first key equal to it; a string that matches no key changes nothing else.
''' Each bundle sets tarkhname, cb3 and sometimes further cb fields, demo1, vld_date, vld_date1 and
''' account codes, and may also set acc_server, on_code, cash_M or Country_A. Branches set only the
''' fields they list, so callers must read the shared variables after the call and must not assume
''' that omitted fields were reset.
''' </summary>
Module Module18
    ''' <summary>
    ''' Vbv05 declares no return type and never assigns a value to its own name, so under VB's
    ''' implicit Object typing the call yields Nothing. All useful output is the set of shared
    ''' variables written in the branches below.
    ''' </summary>
    Function Vbv05(t1 As String)
        ' disk_f is written before any comparison, so it always holds the latest input, even when
        ' no branch matches and every other field keeps its earlier value.
        disk_f = t1
        ' Keys are compared with the String = operator, so matching is character by character
        ' under the project's Option Compare setting. Separators such as "/" and "." and embedded
        ' spaces are part of each key, and the input is not trimmed or case-folded first. Only the
        ' first equal key in the chain runs.
        If t1 = "/6H88952/CN722006N008M/" Then
            ' cb3 and cb4 are both 5, on_code is "cl0" and cash_M is 0.0. Every branch that sets
            ' on_code to "cl0" also sets cash_M to 0.0.
            tarkhname = "Customer Alpha" : cb3 = 5 : cb4 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2023/12/31" : on_code = "cl0" : cash_M = 0.0 : acc_code = "esa100001" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000306C3/6H88952/CN7220056N008M/" Then
            ' Sets the wide group of cb3, cb4 and cb6 through cb14 to 5. No branch in this
            ' function assigns cb5, so it always keeps whatever value it held before the call.
            tarkhname = "Customer Alpha" : cb3 = 5 : cb4 = 5 : cb6 = 5 : cb7 = 5 : cb8 = 5 : cb9 = 5 : cb10 = 5 : cb11 = 5 : cb12 = 5 : cb13 = 5 : cb14 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/31" : on_code = "cl0" : cash_M = 0.0 : Master_acc_code = "esa100006" : acc_code = "esa100006" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000806EB.5LLDN42.CNPE10093400UK." Then
            ' tarkhname is assigned twice, and the second assignment wins, so it ends as "Customer
            ' Alpha". Every field this branch writes then receives the same value as in the
            ' previous branch.
            tarkhname = "Vendor Office 11" : tarkhname = "Customer Alpha" : cb3 = 5 : cb4 = 5 : cb6 = 5 : cb7 = 5 : cb8 = 5 : cb9 = 5 : cb10 = 5 : cb11 = 5 : cb12 = 5 : cb13 = 5 : cb14 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/31" : on_code = "cl0" : cash_M = 0.0 : Master_acc_code = "esa100006" : acc_code = "esa100006" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000206A7/87WXVQ1/CN7360416T07Z2/" Then
            ' vld_date1 is set to "open97" and then to a date in the same statement list, so its
            ' final value is "2024/12/31". Master_acc_code and acc_code differ here, so code that
            ' reads one must not assume it equals the other.
            tarkhname = "Support Desk One" : cb3 = 5 : cb4 = 5 : cb6 = 5 : cb7 = 5 : cb9 = 5 : cb10 = 5 : cb11 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : vld_date1 = "2024/12/31" : cash_M = 0.0 : Master_acc_code = "A100300" : acc_code = "esa100001" : acc_code1 = "A101300" : acc_code2 = "A100300" : acc_code3 = "A10300" : acc_code4 = "A101119" : acc_code5 = "A101820" : acc_code6 = "A10290" : on_code = "cl0" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000906A4PRBUP018JHR0KM" Then
            ' Fills acc_code1 to acc_code4 but not acc_code5 or acc_code6. On a second call those
            ' two keep whatever an earlier branch stored.
            tarkhname = "Vendor Office 10" : cb3 = 5 : cb4 = 5 : cb6 = 5 : cb7 = 5 : cb8 = 5 : cb9 = 5 : cb10 = 5 : cb11 = 5 : cb12 = 5 : cb13 = 5 : cb14 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/31" : on_code = "cl0" : cash_M = 0.0 : Master_acc_code = "esa100002" : acc_code = "esa100002" : acc_code1 = "A101146" : acc_code2 = "A101749" : acc_code3 = "A101761" : acc_code4 = "A101829" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000906EA/B5V79Z2/CNWS20099K00PX/" Then
            ' Uses a narrower grant: cb3 is 1, cb4 is 5, on_code is "on1" and cash_M is 1000. The
            ' next two branches repeat these values under other keys, so three keys lead to the
            ' same account code "esa100003".
            tarkhname = "Customer Beta 1" : cb3 = 1 : cb4 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/30" : on_code = "on1" : cash_M = 1000 : Master_acc_code = "esa100003" : acc_code = "esa100003" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000906ED/9TFK833/CNWS200014014Q/" Then
            ' Writes the same field values as the previous branch apart from tarkhname.
            tarkhname = "Customer Beta 2" : cb3 = 1 : cb4 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/30" : on_code = "on1" : cash_M = 1000 : Master_acc_code = "esa100003" : acc_code = "esa100003" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000906EA/BTZ59Z2/CNWS20099I022R/" Then
            ' Third key for "esa100003". Only the holder name differs from the two branches above.
            tarkhname = "Customer Beta 3" : cb3 = 1 : cb4 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/30" : on_code = "on1" : cash_M = 1000 : Master_acc_code = "esa100003" : acc_code = "esa100003" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000806C1PKXMDG4MYFXW4D" Then
            ' Same pattern as the three branches above, but with its own account code and a later
            ' vld_date1.
            tarkhname = "Customer Gamma" : cb3 = 1 : cb4 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/31" : on_code = "on1" : cash_M = 1000 : Master_acc_code = "esa100004" : acc_code = "esa100004" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000906EA/CM529X2/CNWS2009540561/" Then
            ' Sets no cb4. From here most entries write only cb3 among the cb fields, so cb4 and
            ' the higher cb fields keep their earlier values.
            tarkhname = "Customer Delta" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/31" : on_code = "on1" : cash_M = 1000 : Master_acc_code = "esa100005" : acc_code = "esa100005" : acc_server = 2
        ElseIf t1 = "BFEBFBFF00090675/JZD8XV3/CNWS20038801X0/" Then
            ' The first branch whose final vld_date1 is "open97". In every branch that sets
            ' acc_server, the value is 1 when the final vld_date1 is "open97" and 2 when it is a
            ' date string. on_code and cash_M are assigned only in branches whose final vld_date1
            ' is a date.
            tarkhname = "Customer Epsilon" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "esa100007" : acc_code = "esa100007" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000806C1/3CZ7BL3/CNWSC001BG1EUP/" Then
            ' The final vld_date1 is "2025/01/31" after the earlier "open97" assignment is
            ' overwritten. Master_acc_code "A101525" differs from acc_code.
            tarkhname = "Customer Zeta 2" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : vld_date1 = "2025/01/31" : on_code = "on2" : cash_M = 1000 : Master_acc_code = "A101525" : acc_code = "esa100008" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000806C1PQSMT00WBGX0ML" Then
            ' An open-ended entry with acc_server 1, written in the same shape as the earlier
            ' open-ended entries.
            tarkhname = "Customer Eta" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "esa100009" : acc_code = "esa100009" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000906A4N935PTCJ0001HCMB" Then
            tarkhname = "Customer Theta" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "esa100010" : acc_code = "esa100010" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000B06A2PRUFCC3MYIW2ER" Then
            tarkhname = "Customer Iota 1" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "esa100011" : acc_code = "esa100011" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000B06A3PSKQKL5MYIR2T4" Then
            tarkhname = "Customer Kappa" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "esa100012" : acc_code = "esa100012" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000B06A2PSJVR1C0GJ2AF3" Then
            ' A dated entry paired with on_code "on1" and cash_M 1000, following the pattern of
            ' the branches at the start of the chain.
            tarkhname = "Customer Lambda" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2025/03/28" : on_code = "on1" : cash_M = 1000 : Master_acc_code = "esa100013" : acc_code = "esa100013" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000806ECPM58R021AX002641" Then
            ' Alongside the main code, this branch also sets acc_code1 to acc_code4.
            tarkhname = "Customer Mu" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2025/12/31" : on_code = "on1" : cash_M = 1000 : Master_acc_code = "esa100014" : acc_code = "esa100014" : acc_code1 = "A101618" : acc_code2 = "A101652" : acc_code3 = "A101835" : acc_code4 = "A102016" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000906A3BBL513224R000249" Then
            ' Sets no Master_acc_code, so the caller sees the value left by any earlier call.
            tarkhname = "Customer Nu 3" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/06/30" : on_code = "on1" : cash_M = 1000 : acc_code = "A100997" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000306C3/67BHC82/CN7016363B01G6/" Then
            ' Sets only acc_code, with no Master_acc_code, and uses acc_server 1.
            tarkhname = "Customer Xi 1" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : acc_code = "A10502" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000306C3/H3VBC82/CN7016362T00K8/" Then
            ' Writes the same cb fields, dates and Master_acc_code as the branch at 12. The
            ' acc_code is different, and acc_code1 to acc_code6 are not touched.
            tarkhname = "Support Desk Two" : cb3 = 5 : cb4 = 5 : cb6 = 5 : cb7 = 5 : cb9 = 5 : cb10 = 5 : cb11 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/31" : on_code = "cl0" : cash_M = 0.0 : Master_acc_code = "A100300" : acc_code = "A101300" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000306C3/92076Z1/CN722003AI01K5/" Then
            ' The holder name sits on its own line, but both lines belong to this branch, so the
            ' values match the previous branch apart from the name.
            tarkhname = "Vendor Training 2"
            cb3 = 5 : cb4 = 5 : cb6 = 5 : cb7 = 5 : cb9 = 5 : cb10 = 5 : cb11 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/31" : cash_M = 0.0 : Master_acc_code = "A100300" : acc_code = "A101300" : on_code = "cl0" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000906A4PQRNEO2MYHFW6J" Then
            ' on_code "on2" appears with a dated vld_date1. Master_acc_code and acc_code are the
            ' same here.
            tarkhname = "Customer Omicron 2" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2025/04/30" : on_code = "on2" : cash_M = 1000 : Master_acc_code = "A101146" : acc_code = "A101146" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000806E9PHJENE41UBZFQ0" Then
            ' on_code is "cl1". acc_code1 holds a string that differs from acc_code only in its
            ' digits.
            tarkhname = "Customer Pi 1" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/31" : on_code = "cl1" : cash_M = 1000 : Master_acc_code = "A100808" : acc_code = "A100808" : acc_code1 = "A10808" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000806C2PMKHRAAK9FUCOA" Then
            ' cb3 is assigned 1 and then 3, so it ends as 3. Many later branches use the same
            ' two-step assignment.
            tarkhname = "Customer Rho 3" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/02/28" : on_code = "on2" : cash_M = 1000 : Master_acc_code = "A100142" : acc_code = "A100142" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000906EB/15WRQX2/CNWS20094J012Z/" Then
            ' A dated entry with no Master_acc_code, so that field keeps its previous value.
            tarkhname = "Customer Sigma 1" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2025/02/28" : on_code = "cl1" : cash_M = 1000 : acc_code = "A101088" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000306C3/1N8V772/CN7220067K00SH/" Then
            ' An open-ended entry that sets only acc_code and acc_server 1.
            tarkhname = "Customer Tau 1" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : acc_code = "A101094" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000906E9PGHNU0KCYCU4YE" Then
            ' on_code is "cl2" here, which is one of the on_code values used across the dated
            ' branches.
            tarkhname = "Customer Upsilon 2" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2025/02/28" : on_code = "cl2" : cash_M = 1000 : Master_acc_code = "A101705" : acc_code = "A101705" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000306A9/6GG2F2S/CN7360424O00CE/" Then
            ' An open-ended entry in which Master_acc_code and acc_code are equal.
            tarkhname = "Customer Phi" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "A101800" : acc_code = "A101800" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000806D1NBQEM11003243356563400" Then
            ' Uses the wide cb group with "cl0" and zero cash_M, and fills acc_code1 to acc_code4
            ' with codes in several prefix styles.
            tarkhname = "Vendor Branch One 2" : cb3 = 5 : cb4 = 5 : cb6 = 5 : cb7 = 5 : cb8 = 5 : cb9 = 5 : cb10 = 5 : cb11 = 5 : cb12 = 5 : cb13 = 5 : cb14 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/31" : on_code = "cl0" : cash_M = 0.0 : Master_acc_code = "esy100300" : acc_code = "esy100300" : acc_code1 = "B100300" : acc_code2 = "A100300" : acc_code3 = "A101761" : acc_code4 = "A101300" : acc_server = 2

        ElseIf t1 = "BFEBFBFF00020652.3CVHXL1.CN4864302R2026." Then
            ' cb3 ends as 3. This branch sets acc_code1 but writes no Master_acc_code.
            tarkhname = "Customer Chi" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : acc_code = "esy100001" : acc_code1 = "B10200" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000806EA/7X81LP2/CN1296684P010E/" Then
            ' Writes only the minimal open-ended fields.
            tarkhname = "Customer Psi" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : acc_code = "B10192" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000806E9PGDUD00WBAM1HV" Then
            ' Unlike the earlier wide-group entries, this one pairs cb3 through cb14 (without cb5)
            ' with "open97" and acc_server 1, and sets no cash_M.
            tarkhname = "Support Desk Four 2" : cb3 = 5 : cb4 = 5 : cb6 = 5 : cb7 = 5 : cb8 = 5 : cb9 = 5 : cb10 = 5 : cb11 = 5 : cb12 = 5 : cb13 = 5 : cb14 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : acc_code = "eeg100001" : acc_code1 = "C100300" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000306C3/50M3S32/CN1296356500BA/" Then
            ' Like many of the following open-ended branches, it sets cb3 to 1 and then 3, and
            ' uses matching Master_acc_code and acc_code values.
            tarkhname = "Customer Omega" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100002" : acc_code = "eeg100002" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000206C22UA14905MY" Then
            tarkhname = "Customer Aster" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100003" : acc_code = "eeg100003" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000806C1/27X2JQ3/CNCMC0025O0031/" Then
            tarkhname = "Customer Birch" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100004" : acc_code = "eeg100004" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000406E3/5C1VFC2/CN12963666084D/" Then
            tarkhname = "Customer Cedar" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100005" : acc_code = "eeg100005" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000406E3PFUFP038J440RO" Then
            ' Uses the wide cb group with an open-ended date. The next branch repeats every value
            ' under another key.
            tarkhname = "Vendor Branch Two 2" : cb3 = 5 : cb4 = 5 : cb6 = 5 : cb7 = 5 : cb8 = 5 : cb9 = 5 : cb10 = 5 : cb11 = 5 : cb12 = 5 : cb13 = 5 : cb14 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100006" : acc_code = "eeg100006" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000906E9/70V8PL2/TW320707AL0008/" Then
            ' A second key for "eeg100006", with the same fields as the previous branch apart from
            ' the name.
            tarkhname = "Vendor Branch Two 3" : cb3 = 5 : cb4 = 5 : cb6 = 5 : cb7 = 5 : cb8 = 5 : cb9 = 5 : cb10 = 5 : cb11 = 5 : cb12 = 5 : cb13 = 5 : cb14 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100006" : acc_code = "eeg100006" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000806E9PGDVK00WBAK0CR" Then
            ' Dated with on_code "cl1". acc_code1 holds an eeg-style code, while the main codes
            ' are "CE10026".
            tarkhname = "Customer Dahlia" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/31" : on_code = "cl1" : cash_M = 1000 : Master_acc_code = "CE10026" : acc_code = "CE10026" : acc_code1 = "eeg100007" : acc_server = 2
        ElseIf t1 = "BFEBFBFF00020652P L61I 01 1Z ZJ 1IR" Then
            tarkhname = "Customer Elm" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100008" : acc_code = "eeg100008" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000806E9PGASEBB0G59258" Then
            ' The first of three keys that all produce account "eeg100009", the same dated
            ' vld_date1 and on_code "cl1".
            tarkhname = "Customer Fern 1" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2025/02/28" : on_code = "cl1" : cash_M = 1000 : Master_acc_code = "eeg100009" : acc_code = "eeg100009" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000806EC/6F7M7Y2/              /" Then
            tarkhname = "Customer Fern 2" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2025/02/28" : on_code = "cl1" : cash_M = 1000 : Master_acc_code = "eeg100009" : acc_code = "eeg100009" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000506E3PESUC0KCY501UR" Then
            ' The third key for "eeg100009", with values identical to the two branches above apart
            ' from the name.
            tarkhname = "Customer Fern 3" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2025/02/28" : on_code = "cl1" : cash_M = 1000 : Master_acc_code = "eeg100009" : acc_code = "eeg100009" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000706E5R910Q2C9" Then
            ' The first of three open-ended keys that share account "eeg100010" and set cb3 to 3.
            tarkhname = "Customer Gorse 1" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100010" : acc_code = "eeg100010" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000206A7MXL2201SH6" Then
            tarkhname = "Customer Gorse 2" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100010" : acc_code = "eeg100010" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000306A9/3G7YMX1/CN1296137O04B5/" Then
            ' The last of the three "eeg100010" keys.
            tarkhname = "Customer Gorse 3" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100010" : acc_code = "eeg100010" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000306C3CZC6057GSL" Then
            tarkhname = "Customer Hazel 1" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100011" : acc_code = "eeg100011" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000506E3PETKD0ED6266S9" Then
            ' The second key for "eeg100011".
            tarkhname = "Customer Hazel 2" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100011" : acc_code = "eeg100011" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000406E3/8XY8VD2/CN129636BH0141/" Then
            ' The first of three keys for "eeg100012". The next key uses dots with an empty
            ' segment between two of them.
            tarkhname = "Customer Iris 1" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100012" : acc_code = "eeg100012" : acc_server = 1
        ElseIf t1 = "BFEBFBFF00020652..CN7360406200H0." Then
            tarkhname = "Customer Iris 2" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100012" : acc_code = "eeg100012" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000306D4QC270PKF1501677" Then
            tarkhname = "Customer Iris 3" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100012" : acc_code = "eeg100012" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000206A7PBZAQ02HT0S2SY" Then
            ' An open-ended entry in which cb3 ends as 3, like its neighbours.
            tarkhname = "Customer Juniper" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100013" : acc_code = "eeg100013" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000506E3PFYSD0E0Z995R5" Then
            tarkhname = "Customer Laurel" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100014" : acc_code = "eeg100014" : acc_server = 1
        ElseIf t1 = "178BFBFF00810F81PJBVT00WBDL1MZ" Then
            ' This key starts with a different leading segment from most keys here. Matching still
            ' works character by character.
            tarkhname = "Customer Maple 1" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100015" : acc_code = "eeg100015" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000806ECPF2BYJFR" Then
            tarkhname = "Customer Nettle 1" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100016" : acc_code = "eeg100016" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000306C32UA4360YDB" Then
            ' One of the entries that leaves cb3 at 1.
            tarkhname = "Customer Oak" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "eeg100017" : acc_code = "eeg100017" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000306F2/123Z482/CN722005C70006/" Then
            ' Sets Country_A and a cash_M of 300 in place of 1000. The next key shares the same
            ' acc_code and expiry.
            tarkhname = "Customer Pine 4" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2022/12/31" : on_code = "cl2" : cash_M = 300 : Country_A = "Egypt" : acc_code = "C100380" : acc_server = 2
        ElseIf t1 = "178BFBFF00610F012UA40715Q8" Then
            ' Same account, date and cash_M as the previous branch.
            tarkhname = "Customer Pine 10" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2022/12/31" : on_code = "cl2" : cash_M = 300 : Country_A = "Egypt" : acc_code = "C100380" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000306A9DBVEA110023500057E9100" Then
            ' Has cash_M 300 and on_code "cl1", and sets Country_A.
            tarkhname = "Customer Quince 3" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/31" : on_code = "cl1" : cash_M = 300 : Country_A = "Egypt" : Master_acc_code = "C100434" : acc_code = "C100434" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000406E3/BBNFRF2/CN129636CN0040/" Then
            ' A dated entry with cash_M 0.0 but no on_code, so on_code keeps whatever value was
            ' stored earlier.
            tarkhname = "Customer Rowan" : cb3 = 5 : cb4 = 5 : cb6 = 5 : cb7 = 5 : cb8 = 5 : cb9 = 5 : cb10 = 5 : cb11 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/31" : cash_M = 0.0 : Country_A = "Egypt" : acc_code = "C100300" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000206C22UA14905MY" Then
            tarkhname = "Customer Dahlia 2" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2025/01/31" : on_code = "cl1" : cash_M = 1000 : Master_acc_code = "CE10026" : acc_code = "CE10026" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000506E3PFBSE0GWJ8722D" Then
            ' Open-ended with Country_A set. It has no Master_acc_code.
            tarkhname = "Customer Sage 3" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Country_A = "Egypt" : acc_code = "C100381" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000306A9CZC32304K3" Then
            tarkhname = "Customer Tansy 2" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : acc_code = "C100129" : acc_server = 1

        ElseIf t1 = "BFEBFBFF000406E3/FMZ62G2/CN1296374B018B/" Then
            ' Master_acc_code and acc_code are equal, and cb3 ends as 3.
            tarkhname = "Customer Umber 2" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "C100453" : acc_code = "C100453" : acc_server = 1
        ElseIf t1 = "BFEBFBFF0001067AINVALID" Then
            ' The only branch that sets no acc_server, and its vld_date1 is "open40" rather than
            ' "open97". acc_server therefore keeps its previous value.
            tarkhname = "Customer Violet 10" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open40" : acc_code = "C10042"
        ElseIf t1 = "BFEBFBFF000506E3PFYSD0H0ZB129M" Then
            ' The first of three keys that all map to acc_code "C100398" with Country_A set.
            tarkhname = "Customer Willow 4" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Country_A = "Egypt" : acc_code = "C100398" : acc_server = 1
        ElseIf t1 = "BFEBFBFF0001067AMXL102232W" Then
            tarkhname = "Customer Willow 7" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Country_A = "Egypt" : acc_code = "C100398" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000306C3MXL5251Z2H" Then
            ' The third key for "C100398".
            tarkhname = "Customer Willow 10" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Country_A = "Egypt" : acc_code = "C100398" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000406E3PFKCT00WBAT04M" Then
            ' Assigns cb3 = 3 directly rather than in two steps, and also fills acc_code1.
            tarkhname = "Customer Yarrow 7" : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Country_A = "Egypt" : acc_code = "C100057" : acc_code1 = "C10057" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000306C3MXL52118V5" Then
            ' vld_date1 is overwritten from "open97" to "2024/04/30". This is a dated entry with
            ' on_code "cl2" and cash_M 1000.
            tarkhname = "Customer Zinnia 3" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : vld_date1 = "2024/04/30" : on_code = "cl2" : cash_M = 1000 : Master_acc_code = "C100494" : acc_code = "C100494" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000306C32UA4220K2S" Then
            ' An open-ended entry in which cb3 ends as 3.
            tarkhname = "Customer Acacia" : cb3 = 1 : cb3 = 3 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Master_acc_code = "C100505" : acc_code = "C100505" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000206C2..CN7082112P80VR." Then
            ' A dot-separated key with an empty segment, followed by a minimal open-ended bundle.
            tarkhname = "Customer Bramble 4" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : acc_code = "C100142" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000506E3PETKD0JE2569WR" Then
            tarkhname = "Customer Clover" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Country_A = "Egypt" : acc_code = "C100421" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000306D4PEVMP00WB9JBFP" Then
            ' The wide cb group without cb12 to cb14, dated, with cash_M 0.0 but no on_code, like
            ' the branch at 128.
            tarkhname = "Support Desk Five" : cb3 = 5 : cb4 = 5 : cb6 = 5 : cb7 = 5 : cb8 = 5 : cb9 = 5 : cb10 = 5 : cb11 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/31" : cash_M = 0.0 : Country_A = "Egypt" : acc_code = "C100300" : acc_server = 2
        ElseIf t1 = "BFEBFBFF000306C3CZC42508CM" Then
            tarkhname = "Customer Daisy 2" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Country_A = "Egypt" : acc_code = "C100395" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000106A5CNG041W74F" Then
            ' An open-ended entry with Country_A set.
            tarkhname = "Customer Ember 1" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Country_A = "Egypt" : acc_code = "C100312" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000406E3PFKZU00WBA5RSZ" Then
            tarkhname = "Customer Flax" : cb3 = 1 : demo1 = 0 : vld_date = "open97" : vld_date1 = "open97" : Country_A = "Egypt" : acc_code = "C100267" : acc_server = 1
        ElseIf t1 = "BFEBFBFF000806C1NBADD110063368CB003400" Then
            ' The last key in the chain. There is no Else after it, so an unmatched input leaves
            ' every field except disk_f unchanged.
            tarkhname = "Vendor Branch Three 1" : cb3 = 5 : cb4 = 5 : cb6 = 5 : cb7 = 5 : cb8 = 5 : cb9 = 5 : cb10 = 5 : cb11 = 5 : cb12 = 5 : cb13 = 5 : cb14 = 5 : demo1 = 0 : vld_date = "open97" : vld_date1 = "2024/12/31" : on_code = "cl0" : cash_M = 0.0 : acc_code = "eua100001" : acc_server = 2
        End If

    End Function

End Module
