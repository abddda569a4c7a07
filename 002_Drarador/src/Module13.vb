' Converts numeric strings to Arabic words, and runs a licence check that looks for a USB drive
' serial. WriteNo fills the word tables, splits the number into three-digit groups and has GetNo
' spell each group with its scale word, so GetNo depends on WriteNo having run first. On the
' licence side, Gf tries drive letters in a fixed order, reads each drive's serial through GfSN or
' GfSNv and passes it to Vbv1. If no drive passes, it falls back to Get_EveryThing1 and Vbv05. All
' of this works through shared module state such as demo1, rty, drive_bak and OutOfvalue, which
' Gf1, chyuio and the Vbv0x routines also read and set.
Imports System.Management

Module Module13
    ''' <summary>
    ''' Set by Gf on every run from Get_EveryThing1, whether or not a USB drive passed, and copied
    ''' into f_disk3.
    ''' </summary>
    Public iidd As String

    ''' <summary>
    ''' Spells the last three digits of ns, read from the right: No1(1) is units, No1(2) tens,
    ''' No1(3) hundreds, and No2 holds the matching words. sex picks the table column. Power picks
    ''' the scale: -1 is a fraction, 0 plain units, 1 thousands, 2 millions, 3 billions. Any other
    ''' Power leaves the result unassigned.
    ''' </summary>
    Public Function GetNo(ByVal ns As String, ByVal sex As Integer, ByVal Power As Integer) As String

        Dim f As Integer, i As Integer
        Dim No1(3) As Integer
        Dim No2(2) As String


        ' i is the column opposite to sex, and it is used for the tens word when a units word
        ' exists. The two SecondArray columns differ only at row 1, so this only changes eleven to
        ' nineteen. For example, "13" with sex 0 gives FirstArray(3,0) with SecondArray(1,1).
        If sex = 0 Then
            i = 1
        Else
            i = 0

        End If

        ' Mid needs a start of at least 1, so ns must not be empty; WriteNo only passes non-empty
        ' strings. Val gives 0 for a non-digit character.
        f = Len(ns)
        No1(1) = Val(Mid(ns, f, 1))

        ' WriteNo fills only rows 1 to 9, and the <> "" tests below treat a missing word as a zero
        ' digit.
        No2(0) = FirstArray(No1(1), sex)
        f = f - 1

        If f > 0 Then


            No1(2) = Val(Mid(ns, f, 1))

            ' With no units word, as in "20", the tens word keeps the caller's column, so
            ' SecondArray(2,0) is used for sex 0.
            If (No2(0)) <> "" Then
                No2(1) = SecondArray(No1(2), i)
            Else
                No2(1) = SecondArray(No1(2), sex)

            End If

            ' For tens 2 to 9, "و" is joined to the units word, so the words read units first and
            ' then tens. For "23", No2(0) becomes the word for three plus " و" and No2(1) the word
            ' for twenty, which Case 0 joins as No2(2)+No2(0)+No2(1).
            If (No1(2) > 1 And No2(0) <> "") Then
                No2(0) = No2(0) & " و"
            ElseIf (No1(1) = 1 And No1(2) = 1) Then
                No2(0) = FirstArray1(1, sex)
            ElseIf (No1(1) = 2 And No1(2) = 1) Then
                No2(0) = FirstArray1(2, sex)
            End If

            f = f - 1
            If (f > 0) Then

                ' ThirdArray has a single column, so hundreds ignore sex. If there is any lower
                ' word, "و" follows the hundreds word. For "305" this gives hundreds, then و, then
                ' the units word, with an empty tens word.
                No1(3) = Val(Mid(ns, f, 1))
                No2(2) = ThirdArray(No1(3))

                If (No1(3) > 0 And (No2(0) <> "" Or No2(1) <> "")) Then
                    No2(2) = No2(2) & " و"
                End If

            End If


        End If

        ' For a fraction, the suffix is picked by which words are non-empty, not by how many
        ' digits there are: units only is tenths, units and tens is hundredths, all three is
        ' thousandths, and anything else is hundredths. So ".5" ends in the tenths marker, while
        ' ".50" has an empty units word and falls to the Else branch. WriteNo later swaps the
        ' marker for second_unite.
        Select Case Power
            Case -1
                Dim No1String As String
                No1String = No2(2) & No2(0) & No2(1)
                If (No2(0) <> "" And No2(1) = "" And No2(2) = "") Then
                    GetNo = No1String & " بالعشرة"
                ElseIf (No2(0) <> "" And No2(1) <> "" And No2(2) = "") Then
                    GetNo = No1String & " بالمئة"
                ElseIf (No2(0) <> "" And No2(1) <> "" And No2(2) <> "") Then
                    GetNo = No1String & " بالألف"
                Else
                    GetNo = No1String & " بالمئة"
                End If
            Case 0
                GetNo = No2(2) + No2(0) + No2(1)
            ' No1 is an Integer array, so a missing hundreds or tens digit is 0. The lone word is
            ' used for 1, the dual word for 2, units plus the plural word for 3 to 9, and the
            ' plural word after exactly 10. An all-zero group gives an empty string, which WriteNo
            ' skips. For example, "25" gives the words for five و twenty followed by the singular
            ' thousand word.
            Case 1
                If (No1(1) = 1 And No1(2) = 0 And No1(3) = 0) Then
                    GetNo = " ألف "
                ElseIf (No1(1) = 2 And No1(2) = 0 And No1(3) = 0) Then
                    GetNo = " ألفان "
                ElseIf (No1(1) > 2 And No1(2) = 0 And No1(3) = 0) Then
                    GetNo = No2(0) + " آلاف "
                ElseIf (No1(1) = 0 And No1(2) = 1 And No1(3) = 0) Then
                    GetNo = No2(2) + No2(0) + No2(1) & " آلاف "
                ElseIf (No1(1) = 0 And No1(2) = 0 And No1(3) = 0) Then
                    GetNo = No2(2) + No2(0) + No2(1)
                Else
                    GetNo = No2(2) + No2(0) + No2(1) & " ألف "
                End If
            ' Same choice as Case 1, with the million words.
            Case 2
                If (No1(1) = 1 And No1(2) = 0 And No1(3) = 0) Then
                    GetNo = " مليون "
                ElseIf (No1(1) = 2 And No1(2) = 0 And No1(3) = 0) Then
                    GetNo = " مليونان "
                ElseIf (No1(1) > 2 And No1(2) = 0 And No1(3) = 0) Then
                    GetNo = No2(0) + " ملايين "
                ElseIf (No1(1) = 0 And No1(2) = 1 And No1(3) = 0) Then
                    GetNo = No2(2) & No2(0) & No2(1) & " ملايين "
                ElseIf (No1(1) = 0 And No1(2) = 0 And No1(3) = 0) Then
                    GetNo = No2(2) & No2(0) & No2(1)
                Else
                    GetNo = No2(2) & No2(0) & No2(1) & " مليون "
                End If
            ' Same choice with the billion words, but with no separate branch for an all-zero
            ' group.
            Case 3
                If (No1(1) = 1 And No1(2) = 0 And No1(3) = 0) Then
                    GetNo = " مليار "
                ElseIf (No1(1) = 2 And No1(2) = 0 And No1(3) = 0) Then
                    GetNo = " ملياران "
                ElseIf (No1(1) > 2 And No1(2) = 0 And No1(3) = 0) Then
                    GetNo = No2(0) + " مليارات "
                ElseIf (No1(1) = 0 And No1(2) = 1 And No1(3) = 0) Then
                    GetNo = No2(2) & No2(0) & No2(1) & " مليارات "
                Else
                    GetNo = No2(2) + No2(0) + No2(1) + " مليار "
                End If
        End Select

        Return GetNo

    End Function

    ''' <summary>
    ''' Keeps the integer part before the first "." (or "," if there is no "."), spells it by groups
    ''' from the highest scale down with "و" between them, then appends first_unite, then the
    ''' fraction spelled through GetNo with second_unite in place of its marker.
    ''' </summary>
    Public Function WriteNo(ByVal no As String, ByVal sex As Integer, ByVal first_unite As String, ByVal second_unite As String) As String

        Dim i, f, pos, res As Integer
        Dim S, part(4) As String
        Dim ns(4) As String
        Dim decimal_string As String

        ' The tables are refilled on every call. Column 0 holds the forms used for sex 0 and
        ' column 1 those for any other sex value, and row 0 is never filled.
        FirstArray(1, 0) = "واحد "
        FirstArray(2, 0) = "اثنان "
        FirstArray(3, 0) = "ثلاثة "
        FirstArray(4, 0) = "أربعة "
        FirstArray(5, 0) = "خمسة "
        FirstArray(6, 0) = "ستة "
        FirstArray(7, 0) = "سبعة "
        FirstArray(8, 0) = "ثمانية "
        FirstArray(9, 0) = "تسعة "

        FirstArray(1, 1) = "واحدة "
        FirstArray(2, 1) = "اثنتان "
        FirstArray(3, 1) = "ثلاث "
        FirstArray(4, 1) = "أربع "
        FirstArray(5, 1) = "خمس "
        FirstArray(6, 1) = "ست "
        FirstArray(7, 1) = "سبع "
        FirstArray(8, 1) = "ثمان "
        FirstArray(9, 1) = "تسع "

        FirstArray1(1, 0) = "أحد "
        FirstArray1(2, 0) = "اثنا "

        FirstArray1(1, 1) = "إحدى "
        FirstArray1(2, 1) = "اثنتا "

        SecondArray(1, 0) = "عشرة "
        SecondArray(2, 0) = "عشرون "
        SecondArray(3, 0) = "ثلاثون "
        SecondArray(4, 0) = "أربعون "
        SecondArray(5, 0) = "خمسون "
        SecondArray(6, 0) = "ستون "
        SecondArray(7, 0) = "سبعون "
        SecondArray(8, 0) = "ثمانون "
        SecondArray(9, 0) = "تسعون "

        SecondArray(1, 1) = "عشر "
        SecondArray(2, 1) = "عشرون "
        SecondArray(3, 1) = "ثلاثون "
        SecondArray(4, 1) = "أربعون "
        SecondArray(5, 1) = "خمسون "
        SecondArray(6, 1) = "ستون "
        SecondArray(7, 1) = "سبعون "
        SecondArray(8, 1) = "ثمانون "
        SecondArray(9, 1) = "تسعون "

        ThirdArray(1) = "مئة "
        ThirdArray(2) = "مئتان "
        ThirdArray(3) = "ثلاثمئة "
        ThirdArray(4) = "أربعمئة "
        ThirdArray(5) = "خمسمئة "
        ThirdArray(6) = "ستمئة "
        ThirdArray(7) = "سبعمئة "
        ThirdArray(8) = "ثمانمئة "
        ThirdArray(9) = "تسعمئة "

        ' Starts at -1 so the first group taken by the loop below lands in part(0).
        res = -1

        WriteNo = ""

        ' Val stops at the first character it cannot read and accepts only "." as a decimal point.
        ' So "0,5" and non-numeric text both give the zero word, while "0.5" does not.
        If Val(no) = 0 Then
            WriteNo = "صفر"
        Else

            S = Trim(no)

            f = Len(S)

            ' For "1234.56": f = 7 and pos = 5, so decimal_string is "56", S is "1234" and f
            ' becomes 4.
            pos = InStr(S, ".")

            If pos > 0 Then
                decimal_string = Right(S, f - pos)
                S = Left(S, pos - 1)
                f = Len(S)
            Else
                pos = InStr(S, ",")
                If pos > 0 Then
                    decimal_string = Right(S, f - pos)
                    S = Left(S, pos - 1)
                    f = Len(S)
                End If

            End If

            i = f


            ' Covers integer parts shorter than three digits; when the loop runs, it overwrites
            ' this slot with the lowest group.
            part(0) = S


            ' For "1234567": part(0) = "567", part(1) = "234", and after the loop part(2) = "1".
            ' For exactly "123", part(1) ends up as "", which the next loop treats as the end.
            ' Only groups 0 to 3, up to twelve integer digits, are spelled.
            While i >= 3
                i = i - 3
                res = res + 1
                part(res) = Right(S, 3)
                S = Left(S, i)
            End While

            part(res + 1) = S

            ' Stops at the first empty group, so higher slots of ns stay empty.
            For res = 0 To 3
                If Len(part(res)) <= 0 Then Exit For
                ns(res) = GetNo(part(res), sex, res)
            Next res

            ' Goes from the largest scale down. Groups that gave an empty string, such as the
            ' "000" of 1,000,005, add nothing, so no extra "و" appears.
            For res = 3 To 0 Step -1
                If Len(ns(res)) > 0 Then
                    If Len(ns(res)) > 0 Then
                        WriteNo = WriteNo & " " & ns(res) & "و"
                    Else
                        WriteNo = WriteNo & " " & ns(res) & " "
                    End If
                End If
            Next res

            ' Drops the "و" left after the last group before the unit name is added.
            If (Right(WriteNo, 1) = "و") Then WriteNo = Mid(WriteNo, 1, Len(WriteNo) - 1)

            WriteNo = WriteNo & " " & first_unite & " "



            ' GetNo reads at most the last three characters of decimal_string. Its marker is
            ' checked longest first: the 7-character tenths marker, then the two 6-character ones.
            ' Whichever matches is cut off and replaced by a space and second_unite. For ".25" the
            ' hundredths marker is replaced.
            If Val(decimal_string) > 0 Then
                WriteNo = WriteNo & "و" & GetNo(decimal_string, sex, -1)
                If (WriteNo.Substring(WriteNo.Length - 7, 7) = "بالعشرة") Then
                    WriteNo = WriteNo.Substring(0, WriteNo.Length - 7) & " " & second_unite
                ElseIf (WriteNo.Substring(WriteNo.Length - 6, 6) = "بالمئة") Then
                    WriteNo = WriteNo.Substring(0, WriteNo.Length - 6) & " " & second_unite
                ElseIf (WriteNo.Substring(WriteNo.Length - 6, 6) = "بالألف") Then
                    WriteNo = WriteNo.Substring(0, WriteNo.Length - 6) & " " & second_unite
                End If
            End If

            ' Applies the same cleanup of a trailing "و" to the text once the fraction has been
            ' added.
            If (Right(WriteNo, 1) = "و") Then WriteNo = Mid(WriteNo, 1, Len(WriteNo) - 1)

        End If

        Return WriteNo

    End Function

    ''' <summary>
    ''' Spells out no in Arabic words with WriteNo, masculine and with no unit names; the caller adds
    ''' the currency text.
    ''' </summary>
    Public Function Get_String_A(ByVal no As String) As String
        ' Trim removes the leading space and the trailing spaces that WriteNo puts around the
        ' words and the empty unit.
        Return Trim(WriteNo(no, 0, "", ""))
    End Function
    ''' <summary>
    ''' Scales preci against precmax as a percentage and stores it in ppr, so 3 of 4 gives 75. A
    ''' precmax of 0 is treated as 1 to avoid dividing by zero.
    ''' </summary>
    Function Sppr(ByVal preci As Integer, ByVal precmax As Integer)
        If precmax = 0 Then precmax = 1
        ppr = (preci * 100) / precmax
    End Function
    ''' <summary>
    ''' The trial check the work areas run before they show the demo notice: while the copy runs as a
    ''' demo and a protection drive was found at start, that drive is checked again through Gf1.
    ''' </summary>
    Sub chyuio()
        If demo1 = 1 And drive_bak <> "" Then demo1 = Gf1(drive_bak)
    End Sub
    ''' <summary>
    ''' The licence server's host that TXT_T starts with. It is not in these files, so none is given:
    ''' the licence connections built on TXT_T refuse, until the cloud modes download a host.
    ''' </summary>
    Function fyhtr() As String
        Return ""
    End Function
    ''' <summary>
    ''' Reads drv_tr's serial again and runs it through Vbv1. If demo1 is then 0, drv_tr is kept as
    ''' drive_bak. Otherwise demo1, rty and drive_bak are reset. If no serial is found, demo1 is
    ''' returned unchanged.
    ''' </summary>
    Function Gf1(ByVal drv_tr As String)
        ' Only the exact text "Windows XP" selects GfSN; any other ver_win value uses GfSNv.
        If ver_win = "Windows XP" Then
            rty = GfSN(drv_tr)
        Else
            rty = GfSNv(drv_tr)
        End If

        If rty <> "" Then
            Vbv1(rty)
            If demo1 = 0 Then
                drive_bak = drv_tr
            Else
                demo1 = 1
                rty = ""
                drive_bak = ""
            End If
        End If
        Gf1 = demo1
    End Function
    ''' <summary>
    ''' Tries D: to K:, then M:, N:, L:, then O: to T:, seventeen letters in all, stopping at the
    ''' first serial after which Vbv1 leaves demo1 at 0. In that case drive_bak and f_disk4 keep
    ''' that drive and its serial. The value returned is demo1.
    ''' </summary>
    Function Gf()
        ' Starts as "02". The final branch changes it to "N" only if nothing in the scan set it to
        ' "9".
        OutOfvalue = "02"
        For yu = 0 To 17
            If yu = 0 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("D:")
                Else
                    rty = GfSNv("D:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "D:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 1 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("E:")
                Else
                    rty = GfSNv("E:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "E:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 2 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("F:")
                Else
                    rty = GfSNv("F:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "F:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 3 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("G:")
                Else
                    rty = GfSNv("G:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "G:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 4 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("H:")
                Else
                    rty = GfSNv("H:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "H:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 5 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("I:")
                Else
                    rty = GfSNv("I:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "I:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 6 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("J:")
                Else
                    rty = GfSNv("J:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "J:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 7 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("K:")
                Else
                    rty = GfSNv("K:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "K:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 8 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("M:")
                Else
                    rty = GfSNv("M:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "M:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 9 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("N:")
                Else
                    rty = GfSNv("N:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "N:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 10 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("L:")
                Else
                    rty = GfSNv("L:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "L:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 11 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("O:")
                Else
                    rty = GfSNv("O:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "O:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 12 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("P:")
                Else
                    rty = GfSNv("P:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "P:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 13 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("Q:")
                Else
                    rty = GfSNv("Q:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "Q:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 14 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("R:")
                Else
                    rty = GfSNv("R:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "R:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 15 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("S:")
                Else
                    rty = GfSNv("S:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "S:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 16 Then
                If ver_win = "Windows XP" Then
                    rty = GfSN("T:")
                Else
                    rty = GfSNv("T:")
                End If

                If rty <> "" Then
                    Vbv1(rty)
                    If demo1 = 0 Then
                        drive_bak = "T:"
                        f_disk4 = rty
                        Exit For
                    Else
                        demo1 = 1
                        rty = ""
                    End If
                End If
            ElseIf yu = 17 Then
                ' Reached only when no drive ended the loop, so demo mode is set and no drive is
                ' kept.
                demo1 = 1
                rty = ""
                drive_bak = ""
                If OutOfvalue <> "9" Then OutOfvalue = "N"

            End If
        Next

        ' Runs after the scan whatever its outcome; Vbv05 is only consulted if the scan left demo1
        ' at 1.
        iidd = Get_EveryThing1()
        f_disk3 = iidd
        If demo1 = 1 Then
            Vbv05(iidd)
            If demo1 = 0 Then
                drive_bak = "C:"
                towak = "WS"
                ' SaveSetting writes towak under the Visual Basic program settings in the current
                ' user's registry, with application "xday1n", section "software" and key "update".
                SaveSetting("xday1n", "software", "update", towak)
            Else
                demo1 = 1
                rty = ""
            End If
        End If

        ' If both the drive scan and the Vbv05 fallback fail, fixed account codes are set along
        ' with towak "ZA" and acc_server 1.
        If demo1 = 1 Then
            Master_acc_code = "A90000"
            acc_code = "A90000"
            towak = "ZA"
            acc_server = 1

        End If

        Return demo1

    End Function
    ''' <summary>
    ''' Goes through WMI from the logical disk to its partitions and then to the physical drives
    ''' behind them. It takes the part of PnPDeviceID just before the last one after splitting on
    ''' "\" and "&amp;". If several drives match, the last one wins. A drive that is not USBSTOR
    ''' throws, a missing letter fails in WMI, and the empty Catch then ends the function with no
    ''' Return, so it gives Nothing, which the callers' &lt;&gt; "" tests treat as empty.
    ''' </summary>
    Public Function GfSN(ByVal DriveLetter As String) As String
        Try
            Dim oldSN As String = ""

            'Create a drive object and mark it as Logical Disk
            Dim disk = New ManagementObject("Win32_LogicalDisk.DeviceID='" & DriveLetter.TrimEnd("\"c) & "'")
            'Find the related Partition object
            For Each partition As ManagementObject In disk.GetRelated("Win32_DiskPartition")
                'Find the related PhysicalDrive object
                For Each drive As ManagementObject In partition.GetRelated("Win32_DiskDrive")

                    'Sample PnPDeviceID
                    '"USBSTOR\DISK&VEN_NOKIA&PROD_137&REV_2.31\6&20E7D5F&0&0.0.0"
                    Dim pnpID As String = drive("PnPDeviceID").ToString
                    If Not pnpID.StartsWith("USBSTOR") Then Throw New ApplicationException(DriveLetter & " doesn't appear to be USB Device")
                    'This is what i need, the Serial number (or so called)
                    Dim splitted() As String = pnpID.Split("\&".ToCharArray)
                    oldSN = splitted(splitted.Length - 2)
                Next
            Next

            Return oldSN
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Works like GfSN, but first returns "" for a letter with no readable root folder. It then
    ''' reads PnPDeviceID from the Win32_DiskDrive instance whose DeviceID matches the associated
    ''' drive, scanning every instance for each associated drive.
    ''' </summary>
    Public Function GfSNv(ByVal DriveLetter As String) As String
        Try

            Dim oldSN As String

            If Not System.IO.Directory.Exists(DriveLetter & "\") Then
                oldSN = ""
                Return oldSN
            End If
            oldSN = ""
            Dim disk = New ManagementObject("Win32_LogicalDisk.DeviceID='" & DriveLetter.TrimEnd("\"c) & "'")
            For Each partition As ManagementObject In disk.GetRelated("Win32_DiskPartition")

                For Each drive As ManagementObject In partition.GetRelated("Win32_DiskDrive")

                    Dim diskDriveClass As New ManagementClass("Win32_DiskDrive")
                    For Each pnpEntity As ManagementObject In diskDriveClass.GetInstances()
                        If pnpEntity("DeviceID").ToString = drive("DeviceID").ToString Then

                            Dim pnpID As String = pnpEntity("PnPDeviceID").ToString
                            If Not pnpID.StartsWith("USBSTOR") Then Throw New ApplicationException(DriveLetter & " doesn't appear to be USB Device")
                            'This is what i need, the Serial number (or so called)
                            Dim splitted() As String = pnpID.Split("\&".ToCharArray)
                            oldSN = splitted(splitted.Length - 2)

                        End If
                    Next
                Next
            Next

            Return oldSN
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Serial tables that Vbv1 tries after Vbv01, in the order Vbv04, Vbv02, Vbv03. They are laid out
    ''' as Vbv01, but hold no customer entries, so every serial takes the unregistered branch and the
    ''' check keeps failing for it.
    ''' </summary>
    Public Function Vbv02(ByVal t1 As String)
        disk_f = t1
        demo1 = 1
        cb3 = 10
        ' close_lan selects the language of tarkhname: "1" and "3" give the Arabic text and "2"
        ' the English. Any other value leaves tarkhname as it was.
        If close_lan = "1" Then
            tarkhname = "غير مسجل"
        ElseIf close_lan = "2" Then
            tarkhname = "Unregistered"
        ElseIf close_lan = "3" Then
            tarkhname = "غير مسجل"
        End If
        vld_date = "open97"
        vld_date1 = "open97"
        ' "9" is the value Gf keeps in OutOfvalue instead of changing it to "N" when no drive
        ' passes.
        OutOfvalue = "9"
    End Function
    ''' <summary>
    ''' Has the same body and effects as Vbv02.
    ''' </summary>
    Public Function Vbv03(ByVal t1 As String)
        disk_f = t1
        demo1 = 1
        cb3 = 10
        If close_lan = "1" Then
            tarkhname = "غير مسجل"
        ElseIf close_lan = "2" Then
            tarkhname = "Unregistered"
        ElseIf close_lan = "3" Then
            tarkhname = "غير مسجل"
        End If
        vld_date = "open97"
        vld_date1 = "open97"
        OutOfvalue = "9"
    End Function
    ''' <summary>
    ''' Has the same body and effects as Vbv02.
    ''' </summary>
    Public Function Vbv04(ByVal t1 As String)
        disk_f = t1
        demo1 = 1
        cb3 = 10
        If close_lan = "1" Then
            tarkhname = "غير مسجل"
        ElseIf close_lan = "2" Then
            tarkhname = "Unregistered"
        ElseIf close_lan = "3" Then
            tarkhname = "غير مسجل"
        End If
        vld_date = "open97"
        vld_date1 = "open97"
        OutOfvalue = "9"
    End Function
End Module
