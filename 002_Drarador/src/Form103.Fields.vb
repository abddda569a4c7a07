' Declares the state of the Form103 window as instance fields, which live as long as the form
' object. Most are private, but the tqm, cus_card and gold_mmed1 fields are Public, so code
' holding the instance can read or set them. Fields with an initializer get their value when the
' instance is built. The rest start at their type defaults: 0 for numbers, False for Boolean and
' Nothing for String.
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each form instance gets its own MenuColoring object and Collection, and a VB Collection
    ''' indexes from 1.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    Dim m_FieldInfos As New Collection
    ''' <summary>
    ''' Several Integer fields here are given text literals such as "0", which VB converts when the
    ''' instance is built, so ch1 starts at 0.
    ''' </summary>
    Dim ch1 As Integer = "0"
    ''' <summary>
    ''' Every field on this line starts at 0 except kkshow, which starts at 50.
    ''' </summary>
    Dim gr As Integer = "0", rtty As Integer = "0", rtty8 As Integer = "0", rtty9 As Integer = "0", rw As Integer = "0", rw111 As Integer = "0", kkshow As Integer = 50
    Dim doa As Integer = "1"
    Dim diskin As Integer = "1"
    ''' <summary>
    ''' yy starts at -1, while xx and lin start at 0.
    ''' </summary>
    Dim xx As Integer = "0", lin As Integer = "0", yy As Integer = -1
    Dim nat As String = "chek"
    Dim nat1 As String = "yes"
    Dim fouc As String = "no"
    Dim add As String = "no"
    Dim tajahl As Integer = "0", redo As Integer = "1"
    Dim doww As Integer = "0"
    Dim add_fa As Integer = "1"
    Dim aout As Short = "0"
    Dim mtw As Integer = "0"
    Dim dkyf As Integer = "0"
    Dim snnb2 As String = "فاتورة"
    Dim snnb3 As String = "مبيعات"
    ''' <summary>
    ''' det3 is a DateTimePicker made with each instance, and its Value starts at the moment it is
    ''' created.
    ''' </summary>
    Dim det3 As New DateTimePicker
    Dim add_fa11 As Integer = "0"
    ''' <summary>
    ''' tgbn starts at -1, msg1_103 at 1 and pageNum at 0.
    ''' </summary>
    Dim tgbn As Integer = -1, msg1_103 As Integer = "1", pageNum As Integer = "0"
    Dim dg_doo As Integer = 1
    Dim per_kind As Integer = 1
    Dim per_kind1 As Integer = 1
    Dim per_amou As Decimal = 0
    Dim per_dou As Integer = 0
    ''' <summary>
    ''' Strings without an initializer stay Nothing until assigned, and VB's &amp; operator joins
    ''' Nothing as empty text.
    ''' </summary>
    Dim m_FormId As String
    Dim m_ConnectString As String
    Dim m_FromClause As String
    Dim m_JoinClause As String
    Dim m_GroupBy As String
    Dim m_OrderBy As String
    Dim datese As String
    Dim mtpx As String
    Dim datese4 As String
    Dim tt_time1 As String
    Dim mtgh4 As String
    Dim mjme As Decimal
    Dim mjme111 As Decimal
    Dim mjmer As Decimal
    Dim mjmek As Decimal
    Dim halh As Integer
    Dim name25 As String
    Dim name26 As String
    Dim name27 As String
    Dim name28 As String
    Dim name29 As String
    Dim name30 As String
    Dim y As Integer
    Dim first As Integer
    Dim dd1 As String
    Dim rtd As String
    ''' <summary>
    ''' One As clause types every name before it, so all three are String.
    ''' </summary>
    Dim declL, declL1, declL2 As String
    Dim prof As Decimal
    Dim toot As Decimal
    Dim now_number_bill As Integer
    Dim fff1, fff2 As String
    Dim dateh As String
    Dim box1, scub, box3 As String
    Dim decl As String
    Dim paypay As String
    Dim m_count1 As String
    Dim ACC_VAT As String
    Dim m_count11 As String
    Dim m_count2 As String
    Dim m_count3 As String
    Dim m_count4 As String
    ''' <summary>
    ''' All four are Decimal and start at 0.
    ''' </summary>
    Dim per, per1, tran, desc As Decimal
    Dim net1 As Decimal
    Dim pre_invoce As Decimal
    Dim a1, has_jlsa, ajmal As Decimal
    Dim prii1, defaa As Decimal
    Dim per_ss As Decimal
    Dim d_price_i1 As Decimal
    Dim m400, h400, tt_time As String
    Dim n_0, n_1 As String
    Dim pio As Integer
    Dim doun As Integer
    Dim defaa1 As Integer
    Dim clos1 As Integer
    Dim acc11 As String
    Dim dt2 As String
    Dim temp1 As String
    Dim serch_name1 As String
    Dim from_row, to_row, row_voice As Integer
    Dim new_page As Boolean
    Dim d_t As Integer
    Dim datese_ne, KIND_R, KIND_A, KIND_E, KIND_BA, KIND_BE As String
    Dim PRICE_A, PRICE_E As String
    Dim d_mklfa, C_mklfa As String
    Dim raes As Integer
    Dim Delivery_inv As String
    Dim ar_card1, en_card1, card_acc1, per_acc1, bank1_acc As String
    Dim bank1_Commission As String
    Dim nline As String
    Dim Print_b As Integer
    Dim unit_X As Decimal
    Dim per_acc2 As String
    Dim per_acc3 As String
    Dim bas30_1 As Integer
    Dim PRLOG As Integer
    ''' <summary>
    ''' These Public fields can be read and written by code outside the form through the instance.
    ''' </summary>
    Public tqm22, tqm25, tqm27, tqm29 As Decimal
    Public cus_card1, cus_card2, cus_card3, cus_card4 As String
    Public gold_mmed1 As Decimal
    Dim ar_card2, en_card2, ar_card3, en_card3 As String
    Dim bank2_acc, bank3_acc, card_acc2, card_acc3 As String
    Dim bank2_Commission, bank3_Commission As String
    Dim invoice_id As String
    Dim Erorr_ser As Integer
    Dim ACC_VAT11, Tax_dec1, tbba_05 As String
    Dim per_accc1, per_accc2, per_accc1x, per_accc2x As String
    Dim name31 As String
    Dim now_branch As String
    Dim lode_infoo1, lode_infoo2 As String
    Dim mow_data1_row1 As Integer
    Dim p_sel_103, p_sellimt_103 As Decimal
    Dim shooo_103 As String
    Dim per_bank1, per_bank2, per_bank3, Top_acc1, Top_acc2, Top_acc3 As Decimal
    Dim ty As Integer

End Class
