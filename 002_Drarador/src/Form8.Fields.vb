' Holds the form-wide state that the receipt handlers share between events: counters and flags
' such as h, k, lin and xxxl, the running totals bd and bc, and text values such as temp1 and
' name1. As class fields, they keep their values from one event to the next until a handler resets
' them.
Partial Public Class Form8
    Private m_FormId As String
    Private m_ConnectString As String
    Private m_FromClause As String
    Private m_JoinClause As String
    Private m_GroupBy As String
    Private m_OrderBy As String
    Private m_FieldInfos As New Collection

    Dim xx As Integer = 0
    Dim yy As Integer = -1
    ''' <summary>
    ''' Label51_Click adds one to h after each posted receipt, and Label27_Click treats a receipt as
    ''' new when k equals h + 1.
    ''' </summary>
    Dim h As Integer
    Dim kin As Integer
    Dim depo As Integer
    Dim fkin As Integer
    Dim acount_exist1 As Integer
    Dim first As Integer
    Dim na As Integer
    Dim nu As Integer
    ''' <summary>
    ''' Label26_Click resets lin to -1, and Label27_Click asks to save only when lin is above -1.
    ''' </summary>
    Dim lin As Integer
    Dim updat As Integer
    Dim bond As Integer
    Dim action As Integer
    Dim xxxl As Integer
    Dim last As Integer
    Dim nex As Integer
    Dim prev As Integer
    Dim fir As Integer
    Dim new_number As Integer
    Dim exi As Integer
    Dim new1 As Integer
    Dim level As Integer
    Dim level1 As Integer
    Dim len2 As Integer
    Dim k As Integer

    Dim hh As Decimal
    Dim c As Decimal
    Dim amount1 As Decimal
    Dim bd As Decimal
    Dim bc As Decimal

    Dim num As String
    Dim pr As String
    Dim en As String
    Dim fi As String
    Dim em1 As String
    Dim em2 As String
    Dim des As String
    Dim fffra As String
    Dim ph1 As String
    Dim ph2 As String
    Dim ph3 As String
    Dim ph4 As String
    Dim ph5 As String
    Dim ph6 As String
    Dim ph7 As String
    Dim ph8 As String
    Dim ph9 As String
    Dim adate As String
    ''' <summary>
    ''' Label37_Click sets temp1 to "d" before printing, while the menu print leaves it unchanged.
    ''' </summary>
    Dim temp1 As String
    Dim name1 As String
    Dim query20 As String
    Dim date_3 As String
    Dim bank1_acc As String
    Dim bank1_Commission As String
    Dim r1_n1 As String
    Dim r1_n2 As String
    Dim snnb1 As String = "سند"
    Dim snnb3 As String = "سند قبض"
End Class
