' Runs a startup registration check: Vbv1 tries up to four lookups in turn until tarkhname holds a
' name other than "Unregistered", its Arabic form or empty. A failed check while status is "AZ"
' counts attempts in the registry under xday1n/software and ends the program. A successful check
' resets that count and stores "AZ". The module's public fields hold shared state, with the cb
' counters starting at 1.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Imports System.Windows.Forms

Partial Module Module12
    Public FirstArray(9, 1) As String
    Public FirstArray1(2, 1) As String
    Public SecondArray(9, 1) As String
    Public ThirdArray(9) As String
    Public cb4 As Integer = 1
    Public cb6 As Integer = 1
    Public cb7 As Integer = 1
    Public cb8 As Integer = 1
    Public cb9 As Integer = 1
    Public cb10 As Integer = 1
    Public cb11 As Integer = 1
    Public cb12 As Integer = 1
    Public cb13 As Integer = 1

    Public cb14 As Integer = 1
    Public cb15 As Integer = 1

    Public ppr As Integer
    Public yu As Integer
    Public on_code As String = ""
    Public pc_on_code As String = "1"
    Public ttranim As String = "nn"
    Public ttranim1 As String = "nn"
    Public Kharasana As String = "nn"
    Public cash_M As Decimal = 0
    Public rty As String
    Public tarname As String
    Public tarkhname As String
    Public drive_bak As String
    Public pth22 As String

    Public Country_A As String = "Saudi Arabia"
    Public Custom10 As String
    Function Vbv1(t1 As String)

        Call Vbv01(t1)
        ' Each later lookup runs only while tarkhname is still unregistered or empty, so the first
        ' lookup that sets a name stops the chain.
        If tarkhname = "Unregistered" Or tarkhname = "غير مسجل" Or tarkhname = "" Then

            Call Vbv04(t1)

            If tarkhname = "Unregistered" Or tarkhname = "غير مسجل" Or tarkhname = "" Then

                Call Vbv02(t1)

                If tarkhname = "Unregistered" Or tarkhname = "غير مسجل" Or tarkhname = "" Then

                    Call Vbv03(t1)

                End If
            End If
        End If

        If tarkhname = "Unregistered" Or tarkhname = "غير مسجل" Or tarkhname = "" Then
            If status = "AZ" Then
                ' A missing counter reads as "" and is treated as "1".
                towak1 = GetSetting("xday1n", "software", "update1", "")
                If towak1 = "" Then
                    towak1 = "1"
                End If
                ' Trace: a stored 1 is saved as 2 and the program ends, and the next failure saves
                ' 3; at 3 the stored "update" value is cleared instead, with no further increment.
                If towak1 <= 2 Then

                    MsgBox("عذراً الرجاء التأكد من وصل فلاش الترخيص", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    towak1 = towak1 + 1
                    SaveSetting("xday1n", "software", "update1", towak1)
                    End
                ElseIf towak1 = 3 Then
                    MsgBox("عذراً الرجاء التأكد من وصل فلاش الترخيص", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    SaveSetting("xday1n", "software", "update", "")
                    End
                Else
                    MsgBox("عذراً الرجاء التأكد من وصل فلاش الترخيص", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    SaveSetting("xday1n", "software", "update", "")
                    End
                End If
            End If
        Else
            ' A successful check resets the failure counter to 1 and records "AZ" under the update
            ' key.
            towak1 = 1
            SaveSetting("xday1n", "software", "update1", towak1)
            towak = "AZ"
            SaveSetting("xday1n", "software", "update", towak)
        End If

        ' When no master account code is set, the current acc_code is used.
        If Master_acc_code = vbNullString Or Master_acc_code = "" Then
            Master_acc_code = acc_code
        End If
    End Function

End Module
