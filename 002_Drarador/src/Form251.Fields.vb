' Holds the form-level working state of Form251 as fields, so a value set in one of its methods
' stays readable in the others for as long as that form instance lives. Fields declared with Dim
' in a class are Private. tqm22 to tqm29, cus_card1 to cus_card4 and gold_mmed1 are Public, so
' other classes can read and set them through a Form251 reference.
Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Strings declared without an initializer start as Nothing. Joining one with &amp; yields just
    ''' the other operand, but calling a method such as Trim on it before it is assigned throws.
    ''' </summary>
    Dim m_FormId As String
    Dim m_ConnectString As String
    Dim m_FromClause As String
    Dim m_JoinClause As String
    Dim m_GroupBy As String
    Dim m_OrderBy As String
    Dim datese As String
    Dim lastID As String
    Dim mtpx As String
    Dim datese4 As String
    Dim tt_time1 As String
    Dim mtgh4 As String
    ''' <summary>
    ''' Decimal and Integer fields start at zero and new_page starts False, so a total or counter
    ''' read before any assignment counts as zero.
    ''' </summary>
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
    Dim declL, declL1, declL2 As String
    Dim prof, c As Decimal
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
    Dim depk As Integer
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
    Dim per_acc2 As String
    Dim per_acc3 As String
    Dim bas30_1 As Integer
    ''' <summary>
    ''' data_adapter47 stays Nothing until some code assigns it. The SqlClient types here are
    ''' written with their full namespace because this piece has no Imports.
    ''' </summary>
    Private data_adapter47 As System.Data.SqlClient.SqlDataAdapter
    Private kk47 As Integer
    Private strSQL47 As String
    Public tqm22, tqm25, tqm27, tqm29 As Decimal
    Public cus_card1, cus_card2, cus_card3, cus_card4 As String
    Public gold_mmed1 As Decimal
    Dim ar_card2, en_card2, ar_card3, en_card3 As String
    Dim bank2_acc, bank3_acc, card_acc2, card_acc3 As String
    Dim bank2_Commission, bank3_Commission As String
    Dim invoice_id As String
    Dim Tax_dec1, tbba_05 As String
    Dim per_accc1, per_accc2, per_accc1x, per_accc2x As String
    Dim name31 As String
    Dim now_branch As String
    Dim lode_infoo1, lode_infoo2 As String
    Dim mow_data1_row1 As Integer
    Dim p_sel_103, p_sellimt_103 As Decimal
    Dim shooo_103 As String
    Dim per_bank1, per_bank2, per_bank3, Top_acc1, Top_acc2, Top_acc3 As Decimal
    Dim mtt1, mtt2, mtt3, mtt4, mtt5, mtt6, mtt8, mtt9, mtt10 As String
    Dim x, ty As Integer
    Dim MY_I As Integer

End Class
