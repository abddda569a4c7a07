' Makes Form241 a Windows Forms form and declares the fields that all its partial declarations
' share. Most are private decimals, strings and integers, and i_name is the only public one.
' data_set3 is created with the form, while item and data_row3 stay Nothing until assigned.
Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    Dim mjme, mjmer As Decimal
    Dim wd2, wd3, mtpx As String
    Dim mjmek As Decimal
    Dim ron As Integer
    Dim first As Integer
    Dim dd1 As String
    Dim rtd As String
    Dim new_bill As String
    Dim raes As Integer
    Dim prof, c, toot As Decimal
    Dim first_update As Integer
    Dim qq As Decimal
    Dim item As ListViewItem
    Dim box1, scub, box3, decl As String
    Dim m_count1, m_count11, m_count2, m_count3 As String
    Dim ACC_VAT As String
    Dim per1, tran, desc As Decimal
    Dim a1, ajmal, defaa As Decimal
    Public i_name As String
    Dim n_0, n_1 As String
    Dim pio As Integer
    Dim defaa1 As Integer
    Dim depk As Integer
    Dim l_u_nm1, d_price1, u_name1 As String
    Dim code_m As String
    Dim name1 As String
    Dim kk As Integer
    Dim data_set3 As New DataSet
    Dim data_row3 As DataRow
    Dim dateh As String
    Dim mtt3, mtt4 As String

End Class
