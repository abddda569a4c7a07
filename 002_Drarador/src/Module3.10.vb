' Copies every row of the first table in the shared data_set1 into another record set by handing
' each row's columns, in a fixed order, to insert_record8. It uses module-level state: data_set1
' must already be filled, and da1 must already hold the index of the last row to copy. The loop
' reuses the shared data_row1 as its cursor. The caller supplies the base name and a version value
' that is passed unchanged with every row.
Imports GlobalVariables
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports Serial = DesktopSerialIO.Serial
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Module Module3

    ''' <summary>
    ''' name1 gets "10" appended to form the first argument, and t_ver is forwarded with each copied
    ''' row.
    ''' </summary>
    Public Sub insert_basics06_05_02(name1 As String, t_ver As String)
        ' da1 is the last index, not a count, so a negative value such as -1 skips the copy
        ' entirely. With three rows da1 should be 2, and ii then runs 0, 1, 2. A value above the
        ' real last index makes Rows(ii) throw partway through, after the earlier rows have
        ' already been passed on.
        If da1 >= 0 Then
            ' ii has no declared type and is typed by the loop bounds; it exists only for this
            ' loop.
            For ii = 0 To da1
                ' This overwrites the shared data_row1, so after the loop it still holds the last
                ' row copied, which any other code reading that field will see.
                data_row1 = data_set1.Tables(0).Rows(ii)

                ' Arguments go to insert_record8 by position only, so their order must follow that
                ' method's parameter list; adding or moving a column here shifts every later
                ' value. For name1 "abc" the first argument is "abc10". Columns wrapped in CStr
                ' must not be DBNull, because CStr raises InvalidCastException on it. The other
                ' columns pass as raw Object values. The call ends with t_ver and two literal
                ' zeros.
                insert_record8(name1 & "10", data_row1("bmony"), data_row1("bbox"), CStr(data_row1("fdate")), _
                                data_row1("comp"), CStr(data_row1("uname")), CStr(data_row1("pass")), _
                               data_row1("use_kind"), data_row1("selp"), data_row1("reselp"), data_row1("payp"), data_row1("repayp"), data_row1("selw"), data_row1("reselw"), _
                                data_row1("payw"), data_row1("repayw"), data_row1("selbox"), data_row1("reselbox"), data_row1("paybox"), data_row1("repaybox"), _
                                data_row1("sbar"), data_row1("bbar"), data_row1("rsbar"), data_row1("rbbar"), _
                                data_row1("smony"), data_row1("pmony"), data_row1("rsmony"), data_row1("rpmony"), CStr(data_row1("bbname")), data_row1("bnshow"), data_row1("bbshow"), data_row1("bbashow"), data_row1("bdnshow"), _
                                data_row1("bpshow"), data_row1("bushow"), data_row1("bdshow"), data_row1("bsshow"), CStr(data_row1("sbname")), data_row1("snshow"), _
                                data_row1("sbshow"), data_row1("sbashow"), data_row1("sdnshow"), data_row1("spshow"), data_row1("sushow"), data_row1("sdshow"), data_row1("ssshow"), CStr(data_row1("rbbname")), data_row1("rbnshow"), _
                                data_row1("rbbshow"), data_row1("rbbashow"), data_row1("rbdnshow"), data_row1("rbpshow"), data_row1("rbushow"), data_row1("rbdshow"), data_row1("rbsshow"), CStr(data_row1("rsbname")), data_row1("rsnshow"), _
                                data_row1("rsbshow"), data_row1("rsbashow"), data_row1("rsdnshow"), data_row1("rspshow"), data_row1("rsushow"), data_row1("rsdshow"), data_row1("rssshow"), CStr(data_row1("fibname")), data_row1("finshow"), data_row1("fibshow"), _
                                 data_row1("fibashow"), data_row1("fidnshow"), data_row1("fipshow"), data_row1("fiushow"), data_row1("fidshow"), data_row1("fisshow"), data_row1("bunshow"), _
                                 data_row1("sunshow"), data_row1("rbunshow"), data_row1("rsunshow"), data_row1("fiunshow"), data_row1("dailyss"), CStr(data_row1("track")), CStr(data_row1("d_payment")), data_row1("fnumshow"), data_row1("snumshow"), data_row1("bnumshow"), _
                                data_row1("rsnumshow"), data_row1("rbnumshow"), CStr(data_row1("tb_acount")), data_row1("fraction"), data_row1("sdis"), data_row1("bdis"), data_row1("rsdis"), _
                                data_row1("rbdis"), data_row1("m_enable"), CStr(data_row1("m_sel")), CStr(data_row1("m_buy")), CStr(data_row1("m_resel")), _
                                CStr(data_row1("m_rebuy")), CStr(data_row1("m_fdis_b")), CStr(data_row1("m_fdis_r")), CStr(data_row1("m_sdis_s")), _
                                CStr(data_row1("m_sdis_r")), CStr(data_row1("m_tran_s")), CStr(data_row1("m_tran_b")), _
                                CStr(data_row1("m_tran_rs")), CStr(data_row1("m_tran_rb")), CStr(data_row1("m_fm")), _
                                  data_row1("agent_s"), CStr(data_row1("b_not")), CStr(data_row1("s_not")), _
                                  CStr(data_row1("rb_not")), CStr(data_row1("rs_not")), CStr(data_row1("f_not")), _
                                  CStr(data_row1("r_data")), CStr(data_row1("bond_box")), CStr(data_row1("bond_nam")), data_row1("bond_num"), CStr(data_row1("bond_note")), CStr(data_row1("get_box")), CStr(data_row1("get_nam")), data_row1("get_num"), data_row1("get_exbal"), data_row1("get_nobal"), _
                                   CStr(data_row1("get_note")), CStr(data_row1("pay_box")), CStr(data_row1("pay_nam")), data_row1("pay_num"), data_row1("pay_exbal"), data_row1("pay_nobal"), CStr(data_row1("pay_note")), CStr(data_row1("bal_box")), CStr(data_row1("bal_nam")), data_row1("bal_num"), data_row1("bal_exbal"), data_row1("bal_nobal"), CStr(data_row1("bal_note")), CStr(data_row1("dai_box")), CStr(data_row1("dai_nam")), _
                                   data_row1("dai_num"), data_row1("dai_exbal"), data_row1("dai_nobal"), CStr(data_row1("dai_note")), data_row1("bnscub"), data_row1("snscub"), data_row1("rbnscub"), data_row1("rsnscub"), data_row1("fnscub"), data_row1("use_valid"), t_ver, 0, 0)
            Next
        End If
    End Sub

End Module
