' Declares Form263's form-level fields, which keep their values between its method calls for the
' life of each form instance. The Imports lets data_adapter47 and data_row47's neighbours be typed
' with SqlClient names without a namespace. Compared with form253's list, this one adds the six
' Private m_ query and connection strings, data_row47, Lap and the counter k, and it has no
' Tax_dec1.
Imports System.Data.SqlClient

Partial Public Class Form263

    ' Form-level fields that the code of Form263 uses, typed as its twin form253 and the invoice
    ' forms beside it (Form176 first, then Form177, Form130, Form167, Form103, Form37) declare them.
    Private m_FormId As String
    ''' <summary>
    ''' The m_ fields are written Private and the rest with Dim; in a class both mean Private, so
    ''' only Form263's own code can reach any of them. Strings start as Nothing, so m_FromClause
    ''' &amp; text gives just text, but m_FromClause.Trim before any assignment throws.
    ''' </summary>
    Private m_FromClause As String
    Private m_ConnectString As String
    Private m_JoinClause As String
    Private m_GroupBy As String
    Private m_OrderBy As String
    Dim datese As String
    Dim lastID As String
    Dim mtpx As String
    Dim datese4 As String
    Dim tt_time1 As String
    Dim mtgh4 As String
    ''' <summary>
    ''' Decimal and Integer fields start at 0 and new_page at False, so a running total or counter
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
    Dim rtd As String
    Dim declL, declL1, declL2 As String
    Dim c, prof As Decimal
    Dim toot As Decimal
    Dim now_number_bill As Integer
    Dim fff1, fff2 As String
    Dim dateh As String
    Dim mtt1, mtt2, mtt3, mtt4, mtt5, mtt6, mtt8, mtt9 As String
    Dim box1, box3, scub As String
    Dim decl As String
    Dim paypay As String
    Dim m_count1 As String
    Dim ACC_VAT As String
    Dim m_count11 As String
    Dim m_count2 As String
    Dim m_count3 As String
    Dim m_count4 As String
    Dim desc, per, per1, tran As Decimal
    Dim net1 As Decimal
    Dim pre_invoce As Decimal
    Dim a1, ajmal, has_jlsa As Decimal
    Dim defaa, prii1 As Decimal
    Dim per_ss As Decimal
    Dim d_price_i1 As Decimal
    Dim h400, m400, tt_time As String
    Dim n_0, n_1 As String
    Dim pio As Integer
    Dim doun As Integer
    Dim defaa1 As Integer
    Dim clos1, depk As Integer
    Dim acc11 As String
    Dim dt2 As String
    Dim temp1 As String
    Dim serch_name1 As String
    Dim from_row, row_voice, to_row As Integer
    Dim new_page As Boolean
    Dim d_t As Integer
    Dim datese_ne, KIND_A, KIND_BA, KIND_BE, KIND_E, KIND_R As String
    Dim PRICE_A, PRICE_E As String
    Dim C_mklfa, d_mklfa As String
    Dim raes As Integer
    Dim Delivery_inv As String
    Dim ar_card1, bank1_acc, card_acc1, en_card1, per_acc1 As String
    Dim bank1_Commission As String
    Dim nline As String
    Dim Print_b As Integer
    Dim per_acc2 As String
    Dim per_acc3 As String
    Dim bas30_1 As Integer
    Dim PRLOG As Integer
    Dim strSQL47 As String
    Dim data_adapter47 As SqlDataAdapter
    ''' <summary>
    ''' data_row47 and data_adapter47 hold references and stay Nothing until assigned. Reading a
    ''' column through data_row47 before that throws instead of giving an empty value.
    ''' </summary>
    Dim data_row47 As DataRow
    Dim kk47 As Integer
    Dim mtt10 As String
    Dim tqm22, tqm25, tqm27, tqm29 As Decimal
    Dim cus_card1, cus_card2, cus_card3, cus_card4 As String
    Dim gold_mmed1 As Decimal
    Dim ar_card2, ar_card3, en_card2, en_card3 As String
    Dim bank2_acc, bank3_acc, card_acc2, card_acc3 As String
    Dim bank2_Commission, bank3_Commission As String
    Dim invoice_id As String
    Dim Erorr_ser As Integer
    Dim per_bank1, per_bank2, per_bank3, Top_acc1, Top_acc2, Top_acc3 As Decimal
    Dim ACC_VAT11, lode_infoo1, lode_infoo2, name31, now_branch, per_accc1, per_accc1x, per_accc2, per_accc2x, shooo_103, tbba_05 As String
    Dim Lap, mow_data1_row1 As Integer
    Dim p_sel_103, p_sellimt_103 As Decimal
    ' Loop counters, form-level Integers as in Form176.
    Dim ty, k As Integer
End Class
