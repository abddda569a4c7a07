' Builds Code 128 style barcode images from text. Each character becomes an 11-character string of
' '0' and '1' modules, wrapped in a start pattern, a weighted modulo-103 check pattern and a stop
' pattern, then painted as one pixel column per module onto a bitmap. Code128 and Code128_01 run
' the same encoding steps and differ only in how they paint and label the result. Code128 draws on
' a fixed 80-pixel-high image with up to four captions and catches its own errors, while
' Code128_01 takes the height from its caller and lets exceptions propagate. Toc turns decimal
' digit pairs into characters whose codes minus 32 equal those pairs, which is the form both
' encoders read.
Imports System.Drawing.Imaging
Imports System.Math


''' <summary>
''' A VB Module is implicitly shared: its fields exist once per process and its functions are called
''' without an instance, so the fields below act as program-wide state.
''' </summary>
Module Module2

    ''' <summary>
    ''' These public strings start as Nothing until some code assigns them, so any reader must allow
    ''' for that before using them.
    ''' </summary>
    Public ff261_lode As String
    Public code_5002 As String
    Public code_5003 As String
    Public code_5004 As String
    ''' <summary>
    ''' Unlike the fields above, my_11 starts with the text "3", so readers see that value until it
    ''' is reassigned.
    ''' </summary>
    Public my_11 As String = "3"
    ''' <summary>
    ''' Encodes TheText with the start set chosen by CodeLetter and returns a bitmap whose pixel
    ''' width equals the total module count. name_t, name_P and name_U are only drawn as captions
    ''' and never enter the encoding. On any exception it shows a message box and returns Nothing,
    ''' because the Catch path reaches End Function without a Return.
    ''' </summary>
    Function Code128(ByVal TheText As String, ByVal CodeLetter As String, name_t As String, name_U As String, name_P As String, width_img As Integer, Chh8 As Integer) As Image
        Try
            Dim I As Integer, Temps As String
            ' Running check value; it stays 0 if CodeLetter is none of A, B or C, so the start
            ' weight is then absent from the sum.
            Dim chksum As Integer
            ' Ends up holding the last module index drawn, which is later scaled into the x
            ' position of the human-readable text.
            Dim txt_chack As Integer
            'select Start-Code:
            Temps = ""


            ' The three letter tests are separate Ifs, but CodeLetter can match only one letter
            ' pair, so at most one start pattern is set. Any other value leaves Temps empty and
            ' chksum 0, and the barcode then has no start pattern at all.
            If CodeLetter = "A" Or CodeLetter = "a" Then
                ' The start values 103, 104 and 105 are added without any position weight, while
                ' each data character below is multiplied by its position.
                chksum = 103

                Temps = "00101111011"

            End If
            If CodeLetter = "B" Or CodeLetter = "b" Then
                chksum = 104

                Temps = "00101101111"

            End If
            If CodeLetter = "C" Or CodeLetter = "c" Then
                chksum = 105

                Temps = "00101100011"

            End If

            'generate Binary Data:
            For I = 1 To Len(TheText)
                ' Each character's value is its character code minus 32, times its 1-based
                ' position. Example with CodeLetter "B" and TheText "AB": 104 + (65-32)*1 +
                ' (66-32)*2 = 205, and 205 Mod 103 = 102. Characters below code 32 give negative
                ' terms that still count here, even though no Case appends a pattern for them.
                chksum = chksum + (Asc(Mid(TheText, I, 1)) - 32) * I


                ' Maps a character code to its module pattern. This table is the check-value table
                ' below shifted by 32, so code 32 gets the same pattern as check value 0 and code
                ' 134 the same as check value 102. Codes outside 32 to 138 append nothing, which
                ' shortens the image while the checksum still counts them.
                Select Case Asc(Mid(TheText, I, 1))
                    Case 32
                        Temps = Temps & "00100110011"
                    Case 33
                        Temps = Temps & "00110010011"
                    Case 34
                        Temps = Temps & "00110011001"
                    Case 35
                        Temps = Temps & "01101100111"
                    Case 36
                        Temps = Temps & "01101110011"
                    Case 37
                        Temps = Temps & "01110110011"
                    Case 38
                        Temps = Temps & "01100110111"
                    Case 39
                        Temps = Temps & "01100111011"
                    Case 40
                        Temps = Temps & "01110011011"
                    Case 41
                        Temps = Temps & "00110110111"
                    Case 42
                        Temps = Temps & "00110111011"
                    Case 43
                        Temps = Temps & "00111011011"
                    Case 44
                        Temps = Temps & "01001100011"
                    Case 45
                        Temps = Temps & "01100100011"
                    Case 46
                        Temps = Temps & "01100110001"
                    Case 47
                        Temps = Temps & "01000110011"
                    Case 48
                        Temps = Temps & "01100010011"
                    Case 49
                        Temps = Temps & "01100011001"
                    Case 50
                        Temps = Temps & "00110001101"
                    Case 51
                        Temps = Temps & "00110100011"
                    Case 52
                        Temps = Temps & "00110110001"
                    Case 53
                        Temps = Temps & "00100011011"
                    Case 54
                        Temps = Temps & "00110001011"
                    Case 55
                        Temps = Temps & "00010010001"
                    Case 56
                        Temps = Temps & "00010110011"
                    Case 57
                        Temps = Temps & "00011010011"
                    Case 58
                        Temps = Temps & "00011011001"
                    Case 59
                        Temps = Temps & "00010011011"
                    Case 60
                        Temps = Temps & "00011001011"
                    Case 61
                        Temps = Temps & "00011001101"
                    Case 62
                        Temps = Temps & "00100100111"
                    Case 63
                        Temps = Temps & "00100111001"
                    Case 64
                        Temps = Temps & "00111001001"
                    Case 65
                        Temps = Temps & "01011100111"
                    Case 66
                        Temps = Temps & "01110100111"
                    Case 67
                        Temps = Temps & "01110111001"
                    Case 68
                        Temps = Temps & "01001110111"
                    Case 69
                        Temps = Temps & "01110010111"
                    Case 70
                        Temps = Temps & "01110011101"
                    Case 71
                        Temps = Temps & "00101110111"
                    Case 72
                        Temps = Temps & "00111010111"
                    Case 73
                        Temps = Temps & "00111011101"
                    Case 74
                        Temps = Temps & "01001000111"
                    Case 75
                        Temps = Temps & "01001110001"
                    Case 76
                        Temps = Temps & "01110010001"
                    Case 77
                        Temps = Temps & "01000100111"
                    Case 78
                        Temps = Temps & "01000111001"
                    Case 79
                        Temps = Temps & "01110001001"
                    Case 80
                        Temps = Temps & "00010001001"
                    Case 81
                        Temps = Temps & "00101110001"
                    Case 82
                        Temps = Temps & "00111010001"
                    Case 83
                        Temps = Temps & "00100010111"
                    Case 84
                        Temps = Temps & "00100011101"
                    Case 85
                        Temps = Temps & "00100010001"
                    Case 86
                        Temps = Temps & "00010100111"
                    Case 87
                        Temps = Temps & "00010111001"
                    Case 88
                        Temps = Temps & "00011101001"
                    Case 89
                        Temps = Temps & "00010010111"
                    Case 90
                        Temps = Temps & "00010011101"
                    Case 91
                        Temps = Temps & "00011100101"
                    Case 92
                        Temps = Temps & "00010000101"
                    Case 93
                        Temps = Temps & "00110111101"
                    Case 94
                        Temps = Temps & "00001110101"
                    Case 95
                        Temps = Temps & "01011001111"
                    Case 96
                        Temps = Temps & "01011110011"
                    Case 97
                        Temps = Temps & "01101001111"
                    Case 98
                        Temps = Temps & "01101111001"
                    Case 99
                        Temps = Temps & "01111010011"
                    Case 100
                        Temps = Temps & "01111011001"
                    Case 101
                        Temps = Temps & "01001101111"
                    Case 102
                        Temps = Temps & "01001111011"
                    Case 103
                        Temps = Temps & "01100101111"
                    Case 104
                        Temps = Temps & "01100111101"
                    Case 105
                        Temps = Temps & "01111001011"
                    Case 106
                        Temps = Temps & "01111001101"
                    Case 107
                        Temps = Temps & "00111101101"
                    Case 108
                        Temps = Temps & "00110101111"
                    Case 109
                        Temps = Temps & "00001000101"
                    Case 110
                        Temps = Temps & "00111101011"
                    Case 111
                        Temps = Temps & "01110000101"
                    Case 112
                        Temps = Temps & "01011000011"
                    Case 113
                        Temps = Temps & "01101000011"
                    Case 114
                        Temps = Temps & "01101100001"
                    Case 115
                        Temps = Temps & "01000011011"
                    Case 116
                        Temps = Temps & "01100001011"
                    Case 117
                        Temps = Temps & "01100001101"
                    Case 118
                        Temps = Temps & "00001011011"
                    Case 119
                        Temps = Temps & "00001101011"
                    Case 120
                        Temps = Temps & "00001101101"
                    Case 121
                        Temps = Temps & "00100100001"
                    Case 122
                        Temps = Temps & "00100001001"
                    Case 123
                        Temps = Temps & "00001001001"
                    Case 124
                        Temps = Temps & "01010000111"
                    Case 125
                        Temps = Temps & "01011100001"
                    Case 126
                        Temps = Temps & "01110100001"
                    Case 127
                        Temps = Temps & "01000010111"
                    Case 128
                        Temps = Temps & "01000011101"
                    Case 129
                        Temps = Temps & "00001010111"
                    Case 130
                        Temps = Temps & "00001011101"
                    Case 131
                        Temps = Temps & "01000100001"
                    Case 132
                        Temps = Temps & "01000010001"
                    Case 133
                        Temps = Temps & "00010100001"
                    Case 134
                        Temps = Temps & "00001010001"
                    ' Codes 135, 136 and 137 append the same patterns as the A, B and C start
                    ' codes set above.
                    Case 135
                        Temps = Temps & "00101111011"
                    Case 136
                        Temps = Temps & "00101101111"
                    Case 137
                        Temps = Temps & "00101100011"
                    ' Code 138 appends the same 13-module pattern that is added as the stop code
                    ' after the loop, so it is the only entry longer than 11 modules.
                    Case 138

                        'Next Code

                        Temps = Temps & "0011100010100"
                End Select
            Next I

            'calculate the chksum
            chksum = chksum Mod 103

            ' After Mod 103, a non-negative sum lands in 0 to 102, and each value appends exactly
            ' one pattern. VB's Mod keeps the sign of the dividend, so a sum pushed negative by
            ' characters below code 32 gives a negative remainder. That remainder matches no Case,
            ' and no check pattern is written.
            Select Case chksum
                Case 0
                    Temps = Temps & "00100110011"
                Case 1
                    Temps = Temps & "00110010011"
                Case 2
                    Temps = Temps & "00110011001"
                Case 3
                    Temps = Temps & "01101100111"
                Case 4
                    Temps = Temps & "01101110011"
                Case 5
                    Temps = Temps & "01110110011"
                Case 6
                    Temps = Temps & "01100110111"
                Case 7
                    Temps = Temps & "01100111011"
                Case 8
                    Temps = Temps & "01110011011"
                Case 9
                    Temps = Temps & "00110110111"
                Case 10
                    Temps = Temps & "00110111011"
                Case 11
                    Temps = Temps & "00111011011"
                Case 12
                    Temps = Temps & "01001100011"
                Case 13
                    Temps = Temps & "01100100011"
                Case 14
                    Temps = Temps & "01100110001"
                Case 15
                    Temps = Temps & "01000110011"
                Case 16
                    Temps = Temps & "01100010011"
                Case 17
                    Temps = Temps & "01100011001"
                Case 18
                    Temps = Temps & "00110001101"
                Case 19
                    Temps = Temps & "00110100011"
                Case 20
                    Temps = Temps & "00110110001"
                Case 21
                    Temps = Temps & "00100011011"
                Case 22
                    Temps = Temps & "00110001011"
                Case 23
                    Temps = Temps & "00010010001"
                Case 24
                    Temps = Temps & "00010110011"
                Case 25
                    Temps = Temps & "00011010011"
                Case 26
                    Temps = Temps & "00011011001"
                Case 27
                    Temps = Temps & "00010011011"
                Case 28
                    Temps = Temps & "00011001011"
                Case 29
                    Temps = Temps & "00011001101"
                Case 30
                    Temps = Temps & "00100100111"
                Case 31
                    Temps = Temps & "00100111001"
                Case 32
                    Temps = Temps & "00111001001"
                Case 33
                    Temps = Temps & "01011100111"
                Case 34
                    Temps = Temps & "01110100111"
                Case 35
                    Temps = Temps & "01110111001"
                Case 36
                    Temps = Temps & "01001110111"
                Case 37
                    Temps = Temps & "01110010111"
                Case 38
                    Temps = Temps & "01110011101"
                Case 39
                    Temps = Temps & "00101110111"
                Case 40
                    Temps = Temps & "00111010111"
                Case 41
                    Temps = Temps & "00111011101"
                Case 42
                    Temps = Temps & "01001000111"
                Case 43
                    Temps = Temps & "01001110001"
                Case 44
                    Temps = Temps & "01110010001"
                Case 45
                    Temps = Temps & "01000100111"
                Case 46
                    Temps = Temps & "01000111001"
                Case 47
                    Temps = Temps & "01110001001"
                Case 48
                    Temps = Temps & "00010001001"
                Case 49
                    Temps = Temps & "00101110001"
                Case 50
                    Temps = Temps & "00111010001"
                Case 51
                    Temps = Temps & "00100010111"
                Case 52
                    Temps = Temps & "00100011101"
                Case 53
                    Temps = Temps & "00100010001"
                Case 54
                    Temps = Temps & "00010100111"
                Case 55
                    Temps = Temps & "00010111001"
                Case 56
                    Temps = Temps & "00011101001"
                Case 57
                    Temps = Temps & "00010010111"
                Case 58
                    Temps = Temps & "00010011101"
                Case 59
                    Temps = Temps & "00011100101"
                Case 60
                    Temps = Temps & "00010000101"
                Case 61
                    Temps = Temps & "00110111101"
                Case 62
                    Temps = Temps & "00001110101"
                Case 63
                    Temps = Temps & "01011001111"
                Case 64
                    Temps = Temps & "01011110011"
                Case 65
                    Temps = Temps & "01101001111"
                Case 66
                    Temps = Temps & "01101111001"
                Case 67
                    Temps = Temps & "01111010011"
                Case 68
                    Temps = Temps & "01111011001"
                Case 69
                    Temps = Temps & "01001101111"
                Case 70
                    Temps = Temps & "01001111011"
                Case 71
                    Temps = Temps & "01100101111"
                Case 72
                    Temps = Temps & "01100111101"
                Case 73
                    Temps = Temps & "01111001011"
                Case 74
                    Temps = Temps & "01111001101"
                Case 75
                    Temps = Temps & "00111101101"
                Case 76
                    Temps = Temps & "00110101111"
                Case 77
                    Temps = Temps & "00001000101"
                Case 78
                    Temps = Temps & "00111101011"
                Case 79
                    Temps = Temps & "01110000101"
                Case 80
                    Temps = Temps & "01011000011"
                Case 81
                    Temps = Temps & "01101000011"
                Case 82
                    Temps = Temps & "01101100001"
                Case 83
                    Temps = Temps & "01000011011"
                Case 84
                    Temps = Temps & "01100001011"
                Case 85
                    Temps = Temps & "01100001101"
                Case 86
                    Temps = Temps & "00001011011"
                Case 87
                    Temps = Temps & "00001101011"
                Case 88
                    Temps = Temps & "00001101101"
                Case 89
                    Temps = Temps & "00100100001"
                Case 90
                    Temps = Temps & "00100001001"
                Case 91
                    Temps = Temps & "00001001001"
                Case 92
                    Temps = Temps & "01010000111"
                Case 93
                    Temps = Temps & "01011100001"
                Case 94
                    Temps = Temps & "01110100001"
                Case 95
                    Temps = Temps & "01000010111"
                Case 96
                    Temps = Temps & "01000011101"
                Case 97
                    Temps = Temps & "00001010111"
                Case 98
                    Temps = Temps & "00001011101"
                Case 99
                    Temps = Temps & "01000100001"
                Case 100
                    Temps = Temps & "01000010001"
                Case 101
                    Temps = Temps & "00010100001"
                Case 102
                    Temps = Temps & "00001010001"
            End Select

            'add Stop-Code
            Temps = Temps & "0011100010100"


            ' width_img is passed ByVal, so this multiplication changes only the local copy and
            ' nothing the caller holds.
            width_img = width_img * 6
            ' One pixel column per module, so the width is Len(Temps). For a B start and "AB" that
            ' is 11 start + 22 data + 11 check + 13 stop = 57 pixels. The height is always 80,
            ' whatever the arguments.
            Dim bm As New Bitmap(Len(Temps), 80, PixelFormat.Format24bppRgb)

            ' g paints the background, the bars and the bottom text.
            Dim g As Graphics = Graphics.FromImage(bm)
            ' A second Graphics on the same bitmap draws the captions. Both are disposed before bm
            ' is returned.
            Dim G_O As Graphics = Graphics.FromImage(bm)
            Dim rec As Rectangle = New Rectangle(0, 0, bm.Width, bm.Height)
            ' A gradient from white to white paints as plain white, giving the background for
            ' every area the bar loop and captions do not cover.
            Dim b1 As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(rec, Color.White, Color.White, Drawing2D.LinearGradientMode.ForwardDiagonal)


            ' Filling the whole rectangle first gives every pixel a defined white value before
            ' bars and text are drawn on top.
            g.FillRectangle(b1, rec)

            'genetrate the picture of barcode
            For I = 1 To Len(Temps)
                ' Each '0' module becomes a black 1-pixel column and each '1' a white one. Columns
                ' sit at x = I - 1 because Mid is 1-based and pixel columns start at 0. Bars span
                ' y 27 to 47, leaving rows above for the captions.
                If Mid(Temps, I, 1) = "0" Then
                    Dim Pen As Pen = New Pen(Color.Black, 1.0F)
                    Dim p1 As Point = New Point(I - 1, 27)
                    Dim p2 As Point = New Point(I - 1, 47)
                    g.DrawLine(Pen, p1, p2)
                Else
                    ' The white branch draws over pixels the fill already made white, so only '0'
                    ' modules visibly change the image.
                    Dim Pen As Pen = New Pen(Color.White, 1.0F)
                    Dim p1 As Point = New Point(I - 1, 27)
                    Dim p2 As Point = New Point(I - 1, 47)
                    g.DrawLine(Pen, p1, p2)


                End If
                ' After the loop this equals Len(Temps), one more than the last column index
                ' drawn.
                txt_chack = I


            Next I


            ' Names of up to 13 characters start at x = 20 and longer ones at x = 2. Neither is
            ' measured against the bitmap width, so text wider than the image simply stops at its
            ' right edge.
            If name_t.Length <= 13 Then
                G_O.DrawString(name_t, New Font("Arial", 8, FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black), 20, 0)
            Else
                G_O.DrawString(name_t, New Font("Arial", 8, FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black), 2, 0)
            End If

            ' Only Chh8 = 1 adds the second caption row at y 12. bas42, name_P and name_U go at
            ' fixed x offsets 0, 55 and 90, so a long earlier string can run into the next one.
            If Chh8 = 1 Then
                G_O.DrawString(bas42, New Font("Calibri", 8, FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black), 0, 12)
                G_O.DrawString(name_P, New Font("Calibri", 8, FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black), 55, 12)
                G_O.DrawString(name_U, New Font("Calibri", 8, FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black), 90, 12)
            End If

            ' Len(Temps) / 3 is a Double, and assigning it to an Integer rounds to nearest, with
            ' halves going to the even neighbour. For example, 57 / 3 = 19, so TheText starts at x
            ' = 19, about a third of the way across.
            txt_chack = txt_chack / 3


            ' The Using block disposes this font and brush as soon as the text is drawn.
            Using f As New Font("Calibri", 9, FontStyle.Bold), sb As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
                ' TheText is drawn at y 46, so its top overlaps the last rows of the bars, which
                ' end at y 47.
                g.DrawString(TheText, f, sb, txt_chack, 46)
            End Using
            b1.Dispose()
            G_O.Dispose()
            g.Dispose()
            ' The caller receives the bitmap and is responsible for disposing it.
            Return bm
        Catch ex As Exception
            ' Any exception from encoding or drawing is shown to the user here. The function then
            ' returns Nothing, so callers must check the result before using it.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5016")
        End Try

    End Function

    ''' <summary>
    ''' Reads Text2CStr two characters at a time, turns each pair into a number with Val, and emits
    ''' Chr(number + 32), so the encoders' Asc(c) - 32 gives the pair back. Example: "3334" gives
    ''' Chr(65) and Chr(66), which is "AB". Two digits give at most 99, so every output code lies
    ''' between 32 and 131, inside the encoder tables' range.
    ''' </summary>
    Public Function Toc(ByVal Text2CStr As String) As String
        Dim I As Integer, TmpStr As String, ttm As String

        I = 1
        TmpStr = ""
        ttm = ""
        ' The body runs before the test, so even an empty string yields one character: Mid returns
        ' "", Val gives 0, and the result is Chr(32), a space.
        Do
            ' Val reads leading digits and returns 0 for text that does not start with a number,
            ' so a pair such as "x5" contributes Chr(32).
            ttm = Mid(Text2CStr, I, 2)
            TmpStr = TmpStr & Chr(Val(ttm) + 32)
            I = I + 2
            ttm = Mid(Text2CStr, I, 1)
        Loop Until I >= Len(Text2CStr) Or ttm = ""
        ' Assigning to the function name sets the return value, and Exit Function leaves at once.
        Toc = TmpStr
        Exit Function
    End Function
    ''' <summary>
    ''' Uses the same encoding as Code128 but has no Try block, so exceptions reach the caller.
    ''' br_tm sets the image height, and a non-positive value makes the Bitmap constructor throw.
    ''' Bars span y 0 to 20 and the text is drawn at y 25, so the label is only visible when br_tm
    ''' is above 25.
    ''' </summary>
    Public Function Code128_01(ByVal TheText As String, ByVal CodeLetter As String, br_tm As Integer) As Image
        Dim I As Integer, Temps As String
        ' Stays 0 unless a start letter below sets it, exactly as in Code128.
        Dim chksum As Integer
        'select Start-Code:
        Temps = ""


        ' Any CodeLetter other than A, B or C leaves no start pattern and a zero seed.
        If CodeLetter = "A" Or CodeLetter = "a" Then
            chksum = 103

            Temps = "00101111011"

        End If
        If CodeLetter = "B" Or CodeLetter = "b" Then
            chksum = 104

            Temps = "00101101111"

        End If
        If CodeLetter = "C" Or CodeLetter = "c" Then
            chksum = 105

            Temps = "00101100011"

        End If

        'generate Binary Data:
        For I = 1 To Len(TheText)
            ' Example with CodeLetter "C" and TheText = Toc("1234"), whose characters have codes
            ' 44 and 66: 105 + 12*1 + 34*2 = 185, and 185 Mod 103 = 82.
            chksum = chksum + (Asc(Mid(TheText, I, 1)) - 32) * I


            ' This is the same character-to-pattern table as in Code128. A change to one table
            ' must be copied to the other, or the two functions will encode the same text
            ' differently.
            Select Case Asc(Mid(TheText, I, 1))
                Case 32
                    Temps = Temps & "00100110011"
                Case 33
                    Temps = Temps & "00110010011"
                Case 34
                    Temps = Temps & "00110011001"
                Case 35
                    Temps = Temps & "01101100111"
                Case 36
                    Temps = Temps & "01101110011"
                Case 37
                    Temps = Temps & "01110110011"
                Case 38
                    Temps = Temps & "01100110111"
                Case 39
                    Temps = Temps & "01100111011"
                Case 40
                    Temps = Temps & "01110011011"
                Case 41
                    Temps = Temps & "00110110111"
                Case 42
                    Temps = Temps & "00110111011"
                Case 43
                    Temps = Temps & "00111011011"
                Case 44
                    Temps = Temps & "01001100011"
                Case 45
                    Temps = Temps & "01100100011"
                Case 46
                    Temps = Temps & "01100110001"
                Case 47
                    Temps = Temps & "01000110011"
                Case 48
                    Temps = Temps & "01100010011"
                Case 49
                    Temps = Temps & "01100011001"
                Case 50
                    Temps = Temps & "00110001101"
                Case 51
                    Temps = Temps & "00110100011"
                Case 52
                    Temps = Temps & "00110110001"
                Case 53
                    Temps = Temps & "00100011011"
                Case 54
                    Temps = Temps & "00110001011"
                Case 55
                    Temps = Temps & "00010010001"
                Case 56
                    Temps = Temps & "00010110011"
                Case 57
                    Temps = Temps & "00011010011"
                Case 58
                    Temps = Temps & "00011011001"
                Case 59
                    Temps = Temps & "00010011011"
                Case 60
                    Temps = Temps & "00011001011"
                Case 61
                    Temps = Temps & "00011001101"
                Case 62
                    Temps = Temps & "00100100111"
                Case 63
                    Temps = Temps & "00100111001"
                Case 64
                    Temps = Temps & "00111001001"
                Case 65
                    Temps = Temps & "01011100111"
                Case 66
                    Temps = Temps & "01110100111"
                Case 67
                    Temps = Temps & "01110111001"
                Case 68
                    Temps = Temps & "01001110111"
                Case 69
                    Temps = Temps & "01110010111"
                Case 70
                    Temps = Temps & "01110011101"
                Case 71
                    Temps = Temps & "00101110111"
                Case 72
                    Temps = Temps & "00111010111"
                Case 73
                    Temps = Temps & "00111011101"
                Case 74
                    Temps = Temps & "01001000111"
                Case 75
                    Temps = Temps & "01001110001"
                Case 76
                    Temps = Temps & "01110010001"
                Case 77
                    Temps = Temps & "01000100111"
                Case 78
                    Temps = Temps & "01000111001"
                Case 79
                    Temps = Temps & "01110001001"
                Case 80
                    Temps = Temps & "00010001001"
                Case 81
                    Temps = Temps & "00101110001"
                Case 82
                    Temps = Temps & "00111010001"
                Case 83
                    Temps = Temps & "00100010111"
                Case 84
                    Temps = Temps & "00100011101"
                Case 85
                    Temps = Temps & "00100010001"
                Case 86
                    Temps = Temps & "00010100111"
                Case 87
                    Temps = Temps & "00010111001"
                Case 88
                    Temps = Temps & "00011101001"
                Case 89
                    Temps = Temps & "00010010111"
                Case 90
                    Temps = Temps & "00010011101"
                Case 91
                    Temps = Temps & "00011100101"
                Case 92
                    Temps = Temps & "00010000101"
                Case 93
                    Temps = Temps & "00110111101"
                Case 94
                    Temps = Temps & "00001110101"
                Case 95
                    Temps = Temps & "01011001111"
                Case 96
                    Temps = Temps & "01011110011"
                Case 97
                    Temps = Temps & "01101001111"
                Case 98
                    Temps = Temps & "01101111001"
                Case 99
                    Temps = Temps & "01111010011"
                Case 100
                    Temps = Temps & "01111011001"
                Case 101
                    Temps = Temps & "01001101111"
                Case 102
                    Temps = Temps & "01001111011"
                Case 103
                    Temps = Temps & "01100101111"
                Case 104
                    Temps = Temps & "01100111101"
                Case 105
                    Temps = Temps & "01111001011"
                Case 106
                    Temps = Temps & "01111001101"
                Case 107
                    Temps = Temps & "00111101101"
                Case 108
                    Temps = Temps & "00110101111"
                Case 109
                    Temps = Temps & "00001000101"
                Case 110
                    Temps = Temps & "00111101011"
                Case 111
                    Temps = Temps & "01110000101"
                Case 112
                    Temps = Temps & "01011000011"
                Case 113
                    Temps = Temps & "01101000011"
                Case 114
                    Temps = Temps & "01101100001"
                Case 115
                    Temps = Temps & "01000011011"
                Case 116
                    Temps = Temps & "01100001011"
                Case 117
                    Temps = Temps & "01100001101"
                Case 118
                    Temps = Temps & "00001011011"
                Case 119
                    Temps = Temps & "00001101011"
                Case 120
                    Temps = Temps & "00001101101"
                Case 121
                    Temps = Temps & "00100100001"
                Case 122
                    Temps = Temps & "00100001001"
                Case 123
                    Temps = Temps & "00001001001"
                Case 124
                    Temps = Temps & "01010000111"
                Case 125
                    Temps = Temps & "01011100001"
                Case 126
                    Temps = Temps & "01110100001"
                Case 127
                    Temps = Temps & "01000010111"
                Case 128
                    Temps = Temps & "01000011101"
                Case 129
                    Temps = Temps & "00001010111"
                Case 130
                    Temps = Temps & "00001011101"
                Case 131
                    Temps = Temps & "01000100001"
                Case 132
                    Temps = Temps & "01000010001"
                Case 133
                    Temps = Temps & "00010100001"
                Case 134
                    Temps = Temps & "00001010001"
                Case 135
                    Temps = Temps & "00101111011"
                Case 136
                    Temps = Temps & "00101101111"
                Case 137
                    Temps = Temps & "00101100011"
                ' As in Code128, code 138 appends the 13-module stop pattern, making that symbol
                ' wider than the others.
                Case 138

                    'Next Code

                    Temps = Temps & "0011100010100"
            End Select
        Next I

        'calculate the chksum
        chksum = chksum Mod 103

        ' The check value selects one of 103 patterns. A negative remainder, caused by characters
        ' below code 32, selects none.
        Select Case chksum
            Case 0
                Temps = Temps & "00100110011"
            Case 1
                Temps = Temps & "00110010011"
            Case 2
                Temps = Temps & "00110011001"
            Case 3
                Temps = Temps & "01101100111"
            Case 4
                Temps = Temps & "01101110011"
            Case 5
                Temps = Temps & "01110110011"
            Case 6
                Temps = Temps & "01100110111"
            Case 7
                Temps = Temps & "01100111011"
            Case 8
                Temps = Temps & "01110011011"
            Case 9
                Temps = Temps & "00110110111"
            Case 10
                Temps = Temps & "00110111011"
            Case 11
                Temps = Temps & "00111011011"
            Case 12
                Temps = Temps & "01001100011"
            Case 13
                Temps = Temps & "01100100011"
            Case 14
                Temps = Temps & "01100110001"
            Case 15
                Temps = Temps & "01000110011"
            Case 16
                Temps = Temps & "01100010011"
            Case 17
                Temps = Temps & "01100011001"
            Case 18
                Temps = Temps & "00110001101"
            Case 19
                Temps = Temps & "00110100011"
            Case 20
                Temps = Temps & "00110110001"
            Case 21
                Temps = Temps & "00100011011"
            Case 22
                Temps = Temps & "00110001011"
            Case 23
                Temps = Temps & "00010010001"
            Case 24
                Temps = Temps & "00010110011"
            Case 25
                Temps = Temps & "00011010011"
            Case 26
                Temps = Temps & "00011011001"
            Case 27
                Temps = Temps & "00010011011"
            Case 28
                Temps = Temps & "00011001011"
            Case 29
                Temps = Temps & "00011001101"
            Case 30
                Temps = Temps & "00100100111"
            Case 31
                Temps = Temps & "00100111001"
            Case 32
                Temps = Temps & "00111001001"
            Case 33
                Temps = Temps & "01011100111"
            Case 34
                Temps = Temps & "01110100111"
            Case 35
                Temps = Temps & "01110111001"
            Case 36
                Temps = Temps & "01001110111"
            Case 37
                Temps = Temps & "01110010111"
            Case 38
                Temps = Temps & "01110011101"
            Case 39
                Temps = Temps & "00101110111"
            Case 40
                Temps = Temps & "00111010111"
            Case 41
                Temps = Temps & "00111011101"
            Case 42
                Temps = Temps & "01001000111"
            Case 43
                Temps = Temps & "01001110001"
            Case 44
                Temps = Temps & "01110010001"
            Case 45
                Temps = Temps & "01000100111"
            Case 46
                Temps = Temps & "01000111001"
            Case 47
                Temps = Temps & "01110001001"
            Case 48
                Temps = Temps & "00010001001"
            Case 49
                Temps = Temps & "00101110001"
            Case 50
                Temps = Temps & "00111010001"
            Case 51
                Temps = Temps & "00100010111"
            Case 52
                Temps = Temps & "00100011101"
            Case 53
                Temps = Temps & "00100010001"
            Case 54
                Temps = Temps & "00010100111"
            Case 55
                Temps = Temps & "00010111001"
            Case 56
                Temps = Temps & "00011101001"
            Case 57
                Temps = Temps & "00010010111"
            Case 58
                Temps = Temps & "00010011101"
            Case 59
                Temps = Temps & "00011100101"
            Case 60
                Temps = Temps & "00010000101"
            Case 61
                Temps = Temps & "00110111101"
            Case 62
                Temps = Temps & "00001110101"
            Case 63
                Temps = Temps & "01011001111"
            Case 64
                Temps = Temps & "01011110011"
            Case 65
                Temps = Temps & "01101001111"
            Case 66
                Temps = Temps & "01101111001"
            Case 67
                Temps = Temps & "01111010011"
            Case 68
                Temps = Temps & "01111011001"
            Case 69
                Temps = Temps & "01001101111"
            Case 70
                Temps = Temps & "01001111011"
            Case 71
                Temps = Temps & "01100101111"
            Case 72
                Temps = Temps & "01100111101"
            Case 73
                Temps = Temps & "01111001011"
            Case 74
                Temps = Temps & "01111001101"
            Case 75
                Temps = Temps & "00111101101"
            Case 76
                Temps = Temps & "00110101111"
            Case 77
                Temps = Temps & "00001000101"
            Case 78
                Temps = Temps & "00111101011"
            Case 79
                Temps = Temps & "01110000101"
            Case 80
                Temps = Temps & "01011000011"
            Case 81
                Temps = Temps & "01101000011"
            Case 82
                Temps = Temps & "01101100001"
            Case 83
                Temps = Temps & "01000011011"
            Case 84
                Temps = Temps & "01100001011"
            Case 85
                Temps = Temps & "01100001101"
            Case 86
                Temps = Temps & "00001011011"
            Case 87
                Temps = Temps & "00001101011"
            Case 88
                Temps = Temps & "00001101101"
            Case 89
                Temps = Temps & "00100100001"
            Case 90
                Temps = Temps & "00100001001"
            Case 91
                Temps = Temps & "00001001001"
            Case 92
                Temps = Temps & "01010000111"
            Case 93
                Temps = Temps & "01011100001"
            Case 94
                Temps = Temps & "01110100001"
            Case 95
                Temps = Temps & "01000010111"
            Case 96
                Temps = Temps & "01000011101"
            Case 97
                Temps = Temps & "00001010111"
            Case 98
                Temps = Temps & "00001011101"
            Case 99
                Temps = Temps & "01000100001"
            Case 100
                Temps = Temps & "01000010001"
            Case 101
                Temps = Temps & "00010100001"
            Case 102
                Temps = Temps & "00001010001"
        End Select

        'add Stop-Code
        Temps = Temps & "0011100010100"




        ' The width equals the module count at one pixel each. For a C start, two characters,
        ' check and stop, that is 11 + 22 + 11 + 13 = 57 pixels.
        Dim bm As New Bitmap(Len(Temps), br_tm, PixelFormat.Format24bppRgb)

        ' A single Graphics draws both the bars and the text here.
        Dim g As Graphics = Graphics.FromImage(bm)
        Dim rec As Rectangle = New Rectangle(0, 0, bm.Width, bm.Height)
        ' A white-to-white gradient fills the background, so everything below the bar band stays
        ' white for the text.
        Dim b1 As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(rec, Color.White, Color.White, Drawing2D.LinearGradientMode.ForwardDiagonal)


        g.FillRectangle(b1, rec)

        'genetrate the picture of barcode
        For I = 1 To Len(Temps)
            ' '0' modules become black columns and '1' modules white ones, each from y 0 to 20 at
            ' x = I - 1, filling the top band of the image.
            If Mid(Temps, I, 1) = "0" Then
                Dim Pen As Pen = New Pen(Color.Black, 1.0F)
                Dim p1 As Point = New Point(I - 1, 0)
                Dim p2 As Point = New Point(I - 1, 20)
                g.DrawLine(Pen, p1, p2)
            Else
                Dim Pen As Pen = New Pen(Color.White, 1.0F)
                Dim p1 As Point = New Point(I - 1, 0)
                Dim p2 As Point = New Point(I - 1, 20)
                g.DrawLine(Pen, p1, p2)
            End If


        Next I
        ' Centres the text by estimating 8 pixels per character. For a 57-pixel image and two
        ' characters, x = 28.5 - 8 = 20.5. Text longer than the image allows gives a negative x
        ' and starts left of the image.
        g.DrawString(TheText, New Font("Arial", 10, FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black), (bm.Width / 2) - (TheText.Length / 2 * 8), 25)
        ' Only the brush and the Graphics are released here. The bitmap is handed to the caller,
        ' who must dispose it.
        b1.Dispose()
        g.Dispose()
        Return bm

    End Function
End Module
