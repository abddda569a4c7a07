' Works out the next identifier in a running series from the last one issued. It starts a new
' series from a prefix, moves the final character up by one code point, or, when the final
' character is "9", scans leftward with cutnum for the nearest reported character and then carries
' the digits between that character and the end like a decimal count. The scan and the rebuild
' pass their state through form-level members, not locals. xx holds the final character, xx1 to
' xx8 the characters to its left, xxx the length class and cuti the scan result, so the rebuild
' must run after the scan within the same call. The answer is written to new_id1 and also
' returned. Errors only show as a message box, and the caller then gets Nothing.
Imports System.Data.OleDb

Partial Public Class Form113
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works out the identifier that follows lnumbr, the last one issued. fnumbr is used only when
    ''' lnumbr is empty, to start a new series. The result is stored in the new_id1 member and also
    ''' returned. There is no As clause, so the declared return type is Object.
    ''' </summary>
    Public Function new_id2(ByVal lnumbr As String, ByVal fnumbr As String)
        ' The Try covers every path, so any exception raised by the string operations or the
        ' number conversions in the carry tests ends in the message box below instead of reaching
        ' the caller.
        Try
            ' Visual Basic's string = treats Nothing as equal to "", so a Nothing lnumbr also
            ' starts a new series here.
            If lnumbr = "" Then
                ' A new series is the prefix followed by "01". For example, fnumbr "CU" gives
                ' "CU01".
                lnumbr = fnumbr + "01"
                ' The Return at the end reads new_id1, not lnumbr, so the new series start has to
                ' be stored here for the member and the returned value to agree.
                new_id1 = lnumbr
            Else
                ' lnumbr has at least one character on this path, so taking the last one cannot go
                ' out of range. Only this final character decides between a plain one-step
                ' increment and the carry logic below.
                xx = lnumbr.Substring(lnumbr.Length - 1, 1)
                ' A final "9" cannot move up one code point and stay a digit, because the next
                ' code point is ":". This case therefore goes through the scan and carry path
                ' instead of the simple increment further down.
                If xx = "9" Then
                    ' These position variables are not local to this method, so they keep their
                    ' values between calls. Clearing them first means a short identifier never
                    ' picks up characters left over from an earlier, longer one.
                    xx1 = Nothing : xx2 = Nothing : xx3 = Nothing : xx4 = Nothing : xx5 = Nothing : xx6 = Nothing : xx7 = Nothing : xx8 = Nothing

                    ' Each length branch sets two values. xxx records which branch ran; any length
                    ' of nine or more is recorded as 9. cuti is the position of the nearest
                    ' character left of the final "9" that cutnum reports as "st". Positions count
                    ' 1 for the second-to-last character, 2 for the one before it, and so on. cuti
                    ' is 0 when no scanned character is reported that way.
                    If lnumbr.Length = 2 Then
                        ' The rebuild step below branches on xxx rather than on the length again,
                        ' so xxx must match the set of xx positions filled here; xxx 2 means only
                        ' xx1 was read.
                        xxx = 2
                        ' The last character is already known to be "9", so the scan begins one
                        ' place to its left.
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        ' Only the exact result "st" counts as reported; any other value cutnum
                        ' returns, including Nothing, leaves cuti at 0.
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            ' cuti 1 means the reported character sits directly left of the final
                            ' "9", so the rebuild keeps everything except that "9" and appends
                            ' "10".
                            cuti = 1
                        Else
                            ' cuti is not local, so this explicit reset matters: without it, a
                            ' value left from an earlier call could reach the rebuild step.
                            cuti = 0
                        End If

                    ElseIf lnumbr.Length = 3 Then
                        ' For three characters, xx1 and xx2 together with the final "9" make up
                        ' the whole identifier.
                        xxx = 3
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        ' The nearest position is tested first. In "AB9", with both "A" and "B"
                        ' reported, cuti ends as 1, not 2.
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        ' This check runs only while cuti is still 0. The nearest reported
                        ' character therefore wins, and the characters further left are read into
                        ' xx2 and up but are not tested.
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If

                    ElseIf lnumbr.Length = 4 Then
                        ' Same scan as above, one position deeper, because the identifier is one
                        ' character longer.
                        xxx = 4
                        ' In every branch xx1 is the character at index Length - 2, and each
                        ' further xxN is one index to the left, at Length - 1 - N. The leftmost
                        ' position read is therefore the first character whenever the length is
                        ' below nine.
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                        ' The fourth character from the right is the leftmost one in a
                        ' four-character identifier. For this length, the whole string is covered
                        ' by the scan.
                        xx3 = lnumbr.Substring(lnumbr.Length - 4, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx3)
                            If nt = "st" Then
                                cuti = 3
                            Else
                                cuti = 0
                            End If
                        End If

                    ElseIf lnumbr.Length = 5 Then
                        ' Five characters fill xx1 to xx4, and xx4 at index Length - 5 is the
                        ' first character, so cuti can end anywhere from 0 to 4 here.
                        xxx = 5
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                        ' xx3 can set cuti to 3 only when neither xx1 nor xx2 was reported;
                        ' otherwise it is read but not tested.
                        xx3 = lnumbr.Substring(lnumbr.Length - 4, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx3)
                            If nt = "st" Then
                                cuti = 3
                            Else
                                cuti = 0
                            End If
                        End If
                        xx4 = lnumbr.Substring(lnumbr.Length - 5, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx4)
                            If nt = "st" Then
                                cuti = 4
                            Else
                                cuti = 0
                            End If
                        End If

                    ElseIf lnumbr.Length = 6 Then
                        ' Six characters fill xx1 to xx5, giving cuti a range of 0 to 5, and the
                        ' xxx 6 rebuild below has a case for each of those values.
                        xxx = 6
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                        xx3 = lnumbr.Substring(lnumbr.Length - 4, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx3)
                            If nt = "st" Then
                                cuti = 3
                            Else
                                cuti = 0
                            End If
                        End If
                        xx4 = lnumbr.Substring(lnumbr.Length - 5, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx4)
                            If nt = "st" Then
                                cuti = 4
                            Else
                                cuti = 0
                            End If
                        End If
                        ' xx5 reads index 0 here, the first character of a six-character
                        ' identifier.
                        xx5 = lnumbr.Substring(lnumbr.Length - 6, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx5)
                            If nt = "st" Then
                                cuti = 5
                            Else
                                cuti = 0
                            End If
                        End If

                    ElseIf lnumbr.Length = 7 Then
                        ' Seven characters fill xx1 to xx6 and allow cuti from 0 to 6, and the xxx
                        ' 7 rebuild below handles each of those values.
                        xxx = 7
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                        xx3 = lnumbr.Substring(lnumbr.Length - 4, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx3)
                            If nt = "st" Then
                                cuti = 3
                            Else
                                cuti = 0
                            End If
                        End If
                        xx4 = lnumbr.Substring(lnumbr.Length - 5, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx4)
                            If nt = "st" Then
                                cuti = 4
                            Else
                                cuti = 0
                            End If
                        End If
                        xx5 = lnumbr.Substring(lnumbr.Length - 6, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx5)
                            If nt = "st" Then
                                cuti = 5
                            Else
                                cuti = 0
                            End If
                        End If
                        ' xx6 is the first character here. A reported first character gives cuti 6
                        ' only when none of xx1 to xx5 was reported.
                        xx6 = lnumbr.Substring(lnumbr.Length - 7, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx6)
                            If nt = "st" Then
                                cuti = 6
                            Else
                                cuti = 0
                            End If
                        End If

                    ElseIf lnumbr.Length = 8 Then
                        ' Eight characters fill xx1 to xx7, so cuti ranges from 0 to 7 and xx7 is
                        ' the first character.
                        xxx = 8
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                        xx3 = lnumbr.Substring(lnumbr.Length - 4, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx3)
                            If nt = "st" Then
                                cuti = 3
                            Else
                                cuti = 0
                            End If
                        End If
                        xx4 = lnumbr.Substring(lnumbr.Length - 5, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx4)
                            If nt = "st" Then
                                cuti = 4
                            Else
                                cuti = 0
                            End If
                        End If
                        xx5 = lnumbr.Substring(lnumbr.Length - 6, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx5)
                            If nt = "st" Then
                                cuti = 5
                            Else
                                cuti = 0
                            End If
                        End If
                        xx6 = lnumbr.Substring(lnumbr.Length - 7, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx6)
                            If nt = "st" Then
                                cuti = 6
                            Else
                                cuti = 0
                            End If
                        End If
                        ' Because xx7 is at index 0, nothing lies left of the scanned part. This
                        ' is why the prefix used by the cuti 0 rebuild for eight characters is
                        ' empty.
                        xx7 = lnumbr.Substring(lnumbr.Length - 8, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx7)
                            If nt = "st" Then
                                cuti = 7
                            Else
                                cuti = 0
                            End If
                        End If

                    ElseIf lnumbr.Length >= 9 Then
                        ' Every identifier of nine or more characters lands here. Only the eight
                        ' characters left of the final "9" are examined, so a reported character
                        ' further left than that cannot set cuti.
                        xxx = 9
                        ' For exactly nine characters, xx8 is the first character. For ten or
                        ' more, the characters left of xx8 are never scanned and are carried over
                        ' unchanged in the vln prefix of the cuti 0 rebuild.
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)

                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                        xx3 = lnumbr.Substring(lnumbr.Length - 4, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx3)
                            If nt = "st" Then
                                cuti = 3
                            Else
                                cuti = 0
                            End If
                        End If
                        xx4 = lnumbr.Substring(lnumbr.Length - 5, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx4)
                            If nt = "st" Then
                                cuti = 4
                            Else
                                cuti = 0
                            End If
                        End If
                        xx5 = lnumbr.Substring(lnumbr.Length - 6, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx5)
                            If nt = "st" Then
                                cuti = 5
                            Else
                                cuti = 0
                            End If
                        End If
                        xx6 = lnumbr.Substring(lnumbr.Length - 7, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx6)
                            If nt = "st" Then
                                cuti = 6
                            Else
                                cuti = 0
                            End If
                        End If
                        xx7 = lnumbr.Substring(lnumbr.Length - 8, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx7)
                            If nt = "st" Then
                                cuti = 7
                            Else
                                cuti = 0
                            End If
                        End If
                        ' xx8 at index Length - 9 is the furthest position scanned, so cuti can
                        ' reach 8 only on this branch.
                        xx8 = lnumbr.Substring(lnumbr.Length - 9, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx8)
                            If nt = "st" Then
                                cuti = 8
                            Else
                                cuti = 0
                            End If
                        End If
                    End If

                    If (AscW(xx) >= 65 And AscW(xx) <= 90) Or (AscW(xx) >= 97 And AscW(xx) <= 122) Then
                        If xx = "z" Then
                            TextBox19.Text = lnumbr.Substring(0, lnumbr.Length - 1) + "aa"
                        ElseIf xx = "Z" Then
                            TextBox19.Text = lnumbr.Substring(0, lnumbr.Length - 1) + "AA"
                        Else
                            TextBox19.Text = lnumbr.Substring(0, lnumbr.Length - 1) + Chr(AscW(xx) + 1)
                        End If

                    Else
                        ' vln holds the part of lnumbr that is carried over unchanged when a
                        ' reported character was found. That part is everything up to and
                        ' including that character.
                        Dim vln As String

                        ' Tests such as xx1 < 9 compare a one-character string with a number.
                        ' Visual Basic converts the string to a number for this. A character that
                        ' is not a digit makes the conversion throw, which ends in the Catch block
                        ' below.
                        If xxx = 2 Then
                            ' With cuti 0, no character in the scanned part was reported, and the
                            ' result is rebuilt from the digits alone. For example, "19" gives
                            ' "20" and "99" gives "100".
                            If cuti = 0 Then
                                ' Trace for "49": xx1 is "4", 4 < 9 holds, AscW("4") is 52,
                                ' Chr(53) is "5", and appending "0" gives "50".
                                If xx1 < 9 Then
                                    ' Chr(AscW(d) + 1) turns a digit character into the next digit
                                    ' character, for example "1" into "2". This branch runs only
                                    ' when the digit is below 9, so the result stays a digit.
                                    new_id1 = Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx1 = 9 Then
                                    ' Both characters are "9", so the result gains a digit. No
                                    ' prefix is added because a two-character identifier has
                                    ' nothing left of xx1.
                                    new_id1 = "100"
                                End If
                            ElseIf cuti = 1 Then
                                ' Removing the last cuti characters keeps the reported character
                                ' and everything to its left. For "X9" with cuti 1, vln is "X".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                ' Completing the example above, "X9" becomes "X" plus "10", which
                                ' is "X10". The "9" rolls over to "0" and a new "1" is placed
                                ' right after the reported character.
                                new_id1 = vln + "10"
                            End If
                        ElseIf xxx = 3 Then
                            ' For three characters, the two digits before the final "9" are
                            ' carried like a number. For example, "129" gives "130", "199" gives
                            ' "200", and "999" gives "1000".
                            If cuti = 0 Then
                                ' xx2 is tested with <= rather than <, so a leading "9" is
                                ' accepted in this first case. "929" has xx2 "9" and xx1 "2" and
                                ' gives "9" + "3" + "0" = "930".
                                If xx2 <= 9 And xx1 < 9 Then
                                    new_id1 = xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    ' Trace for "399": xx2 is "3" and xx1 is "9", so xx1 rolls
                                    ' over and xx2 moves up. Chr(AscW("3") + 1) is "4", plus "00"
                                    ' gives "400".
                                    new_id1 = Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = "1000"
                                End If
                            ElseIf cuti = 1 Then
                                ' With cuti 1 on three characters, vln is the first two
                                ' characters. For "AB9" with "B" reported, the result is "AB10".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = vln + "10"
                            ElseIf cuti = 2 Then
                                ' With cuti 2, vln is the first character and xx1 is the single
                                ' digit between it and the final "9". For "A59" with "A" reported,
                                ' xx1 "5" gives "A" + "6" + "0" = "A60", and "A99" gives "A100".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = vln + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = vln + "100"
                                End If
                            End If
                        ElseIf xxx = 4 Then
                            ' For four characters with no reported character, the three digits
                            ' before the final "9" are carried. For example, "1239" gives "1240",
                            ' "1299" gives "1300", and "9999" gives "10000".
                            If cuti = 0 Then
                                ' Visual Basic's And evaluates every operand, so each of xx1 to
                                ' xx3 is converted to a number on every test of this chain, even
                                ' when an earlier operand is already false. The first case needs
                                ' all three below 9 and changes only xx1 and the final "9".
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    ' Trace for "4599": xx3 "4" and xx2 "5" are below 9 and xx1 is
                                    ' "9", so xx1 rolls to "0", xx2 becomes "6", and the result is
                                    ' "4" + "6" + "00" = "4600".
                                    new_id1 = xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    ' Only xx3 is below 9 in this case. "3999" gives Chr(AscW("3")
                                    ' + 1) = "4" followed by "000", which is "4000".
                                    new_id1 = Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = "10000"
                                End If
                            ElseIf cuti = 1 Then
                                ' cuti 1 on four characters keeps the first three. "ABC9" with "C"
                                ' reported becomes "ABC10".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = vln + "10"
                            ElseIf cuti = 2 Then
                                ' cuti 2 keeps the first two characters and carries xx1 alone.
                                ' "AB59" with "B" reported gives "AB60", and "AB99" gives "AB100".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = vln + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = vln + "100"
                                End If
                            ElseIf cuti = 3 Then
                                ' cuti 3 keeps only the first character and carries xx2 and xx1 as
                                ' a two-digit count. "A129" gives "A130", "A199" gives "A200", and
                                ' "A999" gives "A1000".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "1000"
                                End If
                            ElseIf cuti = 4 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "1000"
                                End If
                            End If
                        ElseIf xxx = 5 Then
                            ' For five characters with no reported character, the four digits
                            ' before the final "9" are carried. For example, "12349" gives "12350"
                            ' and "99999" gives "100000".
                            If cuti = 0 Then
                                ' Each case of this chain describes one run of trailing 9s that
                                ' rolls over. The first case has none, the next has one, and so
                                ' on. Each case moves up the digit just left of the run and writes
                                ' one zero per rolled 9 plus one for the final "9".
                                If xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    ' Trace for "45699": xx4 "4", xx3 "5", xx2 "6" and xx1 "9", so
                                    ' the result is "4" + "5" + "7" + "00" = "45700".
                                    new_id1 = xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    ' "45999" lands here and gives "4" + "6" + "000" = "46000".
                                    new_id1 = xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    ' "39999" lands here: Chr(AscW("3") + 1) is "4", plus "0000"
                                    ' gives "40000".
                                    new_id1 = Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = "100000"
                                End If
                            ElseIf cuti = 1 Then
                                ' As in every length branch, cuti 1 keeps all but the final "9"
                                ' and appends "10". "ABCD9" with "D" reported gives "ABCD10".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = vln + "10"
                            ElseIf cuti = 2 Then
                                ' cuti 2 keeps the first three characters and carries xx1 alone,
                                ' with the same two outcomes as in the shorter branches.
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = vln + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = vln + "100"
                                End If
                            ElseIf cuti = 3 Then
                                ' cuti 3 keeps the first two characters and carries xx2 and xx1.
                                ' "AB129" with "B" reported gives "AB130", and "AB999" gives
                                ' "AB1000".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "1000"
                                End If
                            ElseIf cuti = 4 Then
                                ' cuti 4 keeps only the first character and carries three digits.
                                ' "A1239" gives "A1240", "A1299" gives "A1300", "A1999" gives
                                ' "A2000", and "A9999" gives "A10000".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "10000"
                                End If
                            End If
                        ElseIf xxx = 6 Then
                            ' For six characters with no reported character, the five digits
                            ' before the final "9" are carried. For example, "123459" gives
                            ' "123460" and "999999" gives "1000000".
                            If cuti = 0 Then
                                ' The six-character chain extends the same pattern to five digits.
                                ' Its first case applies only when none of xx1 to xx5 is 9.
                                If xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = xx5 + xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    ' Trace for "567899": xx1 is "9" and xx2 "8" becomes "9",
                                    ' giving "567" + "9" + "00" = "567900".
                                    new_id1 = xx5 + xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx5 + xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx5 + Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    ' "299999" lands here: "3" + "00000" = "300000".
                                    new_id1 = Chr(AscW(xx5) + 1) + "00000"
                                ElseIf xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = "1000000"
                                End If
                            ElseIf cuti = 1 Then
                                ' cuti 1 on six characters: "ABCDE9" with "E" reported gives
                                ' "ABCDE10".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = vln + "10"
                            ElseIf cuti = 2 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = vln + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = vln + "100"
                                End If
                            ElseIf cuti = 3 Then
                                ' cuti 3 here keeps the first three characters. The carry rules
                                ' for xx2 and xx1 are the same as in every other length branch.
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "1000"
                                End If
                            ElseIf cuti = 4 Then
                                ' cuti 4 keeps the first two characters and carries xx3, xx2 and
                                ' xx1 as a three-digit count.
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "10000"
                                End If
                            ElseIf cuti = 5 Then
                                ' cuti 5 leaves only the first character as vln. "A12349" gives
                                ' "A12350" and "A19999" gives "A20000".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    ' All four carried digits are 9 in this case. "A99999" gives
                                    ' "A" + "100000" = "A100000", one character longer than the
                                    ' input.
                                    new_id1 = vln + "100000"
                                End If
                            End If
                        ElseIf xxx = 7 Then
                            ' For seven characters with no reported character, the six digits
                            ' before the final "9" are carried. For example, "1234569" gives
                            ' "1234570" and "9999999" gives "10000000".
                            If cuti = 0 Then
                                ' Seven-character chain: the first case needs all six of xx1 to
                                ' xx6 below 9, and each later case allows one more trailing
                                ' position to be 9.
                                If xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = xx6 + xx5 + xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    ' Trace for "5612399": xx1 is "9" and xx2 "3" becomes "4",
                                    ' giving "5612" + "4" + "00" = "5612400".
                                    new_id1 = xx6 + xx5 + xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx6 + xx5 + xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx6 + xx5 + Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx6 + Chr(AscW(xx5) + 1) + "00000"
                                ElseIf xx6 < 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    ' "4999999" lands here: "5" + "000000" = "5000000".
                                    new_id1 = Chr(AscW(xx6) + 1) + "000000"
                                ElseIf xx6 = 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = "10000000"
                                End If
                            ElseIf cuti = 1 Then
                                ' cuti 1 keeps the first six characters and appends "10".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = vln + "10"
                            ElseIf cuti = 2 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = vln + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = vln + "100"
                                End If
                            ElseIf cuti = 3 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "1000"
                                End If
                            ElseIf cuti = 4 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "10000"
                                End If
                            ElseIf cuti = 5 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "100000"
                                End If
                            ElseIf cuti = 6 Then
                                ' cuti 6 keeps only the first character and carries five digits.
                                ' "A123459" gives "A123460", and "A999999" gives "A1000000".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx5 + xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx5 + xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx5 + xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx5 + Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx5) + 1) + "00000"
                                ElseIf xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "1000000"
                                End If
                            End If
                        ElseIf xxx = 8 Then
                            ' For eight characters, lnumbr.Length - 8 is 0, so vln is the empty
                            ' string here. The result then consists of the rebuilt digits only.
                            If cuti = 0 Then
                                ' Unlike the later cases, this first test uses <= for xx2 to xx7,
                                ' so 9s there are accepted as long as xx1 is below 9. "92345679"
                                ' gives "923456" + "8" + "0" = "92345680".
                                If xx7 <= 9 And xx6 <= 9 And xx5 <= 9 And xx4 <= 9 And xx3 <= 9 And xx2 <= 9 And xx1 < 9 Then
                                    vln = lnumbr.Substring(0, lnumbr.Length - 8)
                                    new_id1 = xx7 + xx6 + xx5 + xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                    ' vln is empty for eight characters, so prefixing it leaves
                                    ' new_id1 as built on the line above.
                                    new_id1 = vln + new_id1
                                ElseIf xx7 < 9 And xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    ' Trace for "12345699": xx1 is "9" and xx2 "6" becomes "7",
                                    ' giving "12345" + "7" + "00" = "12345700".
                                    new_id1 = xx7 + xx6 + xx5 + xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx7 < 9 And xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx7 + xx6 + xx5 + xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx7 < 9 And xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx7 + xx6 + xx5 + Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx7 < 9 And xx6 < 9 And xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx7 + xx6 + Chr(AscW(xx5) + 1) + "00000"
                                ElseIf xx7 < 9 And xx6 < 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx7 + Chr(AscW(xx6) + 1) + "000000"
                                ElseIf xx7 < 9 And xx6 = 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = Chr(AscW(xx7) + 1) + "0000000"
                                ElseIf xx7 = 9 And xx6 = 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    ' "99999999" rolls over every digit and gives the
                                    ' nine-character "100000000".
                                    new_id1 = "100000000"
                                End If
                            ElseIf cuti = 1 Then
                                ' cuti 1 keeps the first seven characters and appends "10".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = vln + "10"
                            ElseIf cuti = 2 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = vln + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = vln + "100"
                                End If
                            ElseIf cuti = 3 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "1000"
                                End If
                            ElseIf cuti = 4 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "10000"
                                End If
                            ElseIf cuti = 5 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "100000"
                                End If
                            ElseIf cuti = 6 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx5 + xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx5 + xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx5 + xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx5 + Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx5) + 1) + "00000"
                                ElseIf xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "1000000"
                                End If
                            ElseIf cuti = 7 Then
                                ' cuti 7 keeps only the first character and carries six digits.
                                ' "A1234569" gives "A1234570".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx6 + xx5 + xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx6 + xx5 + xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx6 + xx5 + xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx6 + xx5 + Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx6 + Chr(AscW(xx5) + 1) + "00000"
                                ElseIf xx6 < 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx6) + 1) + "000000"
                                ElseIf xx6 = 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "10000000"
                                End If
                            End If
                        ElseIf xxx >= 9 Then
                            ' Identifiers of nine or more characters are handled from xx1 to xx8
                            ' only. This matches the eight positions scanned above.
                            If cuti = 0 Then

                                ' For nine or more characters, vln is everything left of xx8.
                                ' "X123456789" has ten characters, so vln is "X". When cutnum
                                ' reports none of xx1 to xx8, the result is "X" + "1234567" + "9"
                                ' + "0" = "X123456790".
                                vln = lnumbr.Substring(0, lnumbr.Length - 9)
                                If xx8 < 9 And xx7 < 9 And xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx8 + xx7 + xx6 + xx5 + xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx8 < 9 And xx7 < 9 And xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    ' Trace for "X123456799": xx1 is "9" and xx2 "7" becomes "8",
                                    ' so the result is "X" + "123456" + "8" + "00" = "X123456800".
                                    new_id1 = vln + xx8 + xx7 + xx6 + xx5 + xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx8 < 9 And xx7 < 9 And xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx8 + xx7 + xx6 + xx5 + xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx8 < 9 And xx7 < 9 And xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx8 + xx7 + xx6 + xx5 + Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx8 < 9 And xx7 < 9 And xx6 < 9 And xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx8 + xx7 + xx6 + Chr(AscW(xx5) + 1) + "00000"
                                ElseIf xx8 < 9 And xx7 < 9 And xx6 < 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx8 + xx7 + Chr(AscW(xx6) + 1) + "000000"
                                ElseIf xx8 < 9 And xx7 < 9 And xx6 = 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx8 + Chr(AscW(xx7) + 1) + "0000000"
                                ElseIf xx8 < 9 And xx7 = 9 And xx6 = 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx8) + 1) + "00000000"
                                ElseIf xx8 = 9 And xx7 = 9 And xx6 = 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    ' All eight scanned positions are 9 in this case. "X999999999"
                                    ' gives "X" + "1000000000".
                                    new_id1 = vln + "1000000000"
                                End If
                            ElseIf cuti = 1 Then
                                ' cuti 1 keeps every character except the final "9", however long
                                ' the identifier is, and appends "10".
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = vln + "10"
                            ElseIf cuti = 2 Then
                                ' For cuti 2 to 7 the carry works as in the shorter branches. Only
                                ' vln grows, because it keeps everything up to and including the
                                ' reported character.
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = vln + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = vln + "100"
                                End If
                            ElseIf cuti = 3 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "1000"
                                End If
                            ElseIf cuti = 4 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "10000"
                                End If
                            ElseIf cuti = 5 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "100000"
                                End If
                            ElseIf cuti = 6 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx5 + xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx5 + xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx5 + xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx5 + Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx5) + 1) + "00000"
                                ElseIf xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "1000000"
                                End If
                            ElseIf cuti = 7 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx6 + xx5 + xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx6 + xx5 + xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx6 + xx5 + xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx6 + xx5 + Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx6 + Chr(AscW(xx5) + 1) + "00000"
                                ElseIf xx6 < 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx6) + 1) + "000000"
                                ElseIf xx6 = 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "10000000"
                                End If
                            ElseIf cuti = 8 Then
                                vln = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = vln + xx7 + xx6 + xx5 + xx4 + xx3 + xx2 + Chr(AscW(xx1) + 1) + "0"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = vln + xx7 + xx6 + xx5 + xx4 + xx3 + Chr(AscW(xx2) + 1) + "00"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx7 + xx6 + xx5 + xx4 + Chr(AscW(xx3) + 1) + "000"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx7 + xx6 + xx5 + Chr(AscW(xx4) + 1) + "0000"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx7 + xx6 + Chr(AscW(xx5) + 1) + "00000"
                                ElseIf xx6 < 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + xx7 + Chr(AscW(xx6) + 1) + "000000"
                                ElseIf xx7 < 9 And xx6 = 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + Chr(AscW(xx7) + 1) + "0000000"
                                ElseIf xx7 = 9 And xx6 = 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = vln + "100000000"
                                End If
                            End If
                        End If
                    End If
                Else
                    ' When the last character is not "9", only that character moves up by one code
                    ' point and the rest is kept; a final "z" or "Z" becomes "aa" or "AA" instead.
                    ' For example, "C05" gives "C06" and "C0A" gives "C0B".
                    If xx = "z" Then
                        ' A final "z" turns into two characters, so "C0z" becomes "C0aa" and the
                        ' identifier grows by one.
                        new_id1 = lnumbr.Substring(0, lnumbr.Length - 1) + "aa"
                    ElseIf xx = "Z" Then
                        ' The upper-case counterpart keeps the letter case: "C0Z" becomes "C0AA".
                        new_id1 = lnumbr.Substring(0, lnumbr.Length - 1) + "AA"
                    Else
                        ' Chr(AscW(xx) + 1) moves one code point up, so "C0a" gives "C0b". A final
                        ' "8" becomes "9", which the next call then handles through the carry
                        ' path.
                        new_id1 = lnumbr.Substring(0, lnumbr.Length - 1) + Chr(AscW(xx) + 1)
                    End If
                End If
            End If
            ' The same value stays in new_id1 after the call, so code reading that member sees the
            ' last computed identifier.
            Return new_id1
        Catch ex As Exception
            ' Any exception raised above, including a non-digit compared with a number, is shown
            ' to the user as a warning. Execution then reaches End Function with no Return, so the
            ' caller receives Nothing, and new_id1 is not updated by this call.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2405")
        End Try
    End Function

End Class
