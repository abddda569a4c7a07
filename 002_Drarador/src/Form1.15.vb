' Marks one section caption as active. colr takes a section number from 1 to 62 and runs a fixed
' If/ElseIf chain to find the one label for that section. It then reads the form's language code
' in close_lan and gives that label a new underlined Arial font in red. The section decides which
' label changes, and close_lan decides the point size. Each filled section has its own label, and
' no label is shared between sections. Nothing is ever reset, so calling colr for several sections
' in turn leaves every one of those captions marked.
Imports System.Data.SqlClient
Imports System.Management
Imports DevComponents.DotNetBar2.Rendering
Imports System.Windows.Forms.DataVisualization.Charting
Imports DevComponents.DotNetBar2
Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar.Controls

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marks one section caption as active by giving its label an underlined Arial font and red
    ''' text. cole selects the section and close_lan selects the font size. Only the label that
    ''' belongs to cole is changed here. No other caption's font or colour is touched, so this call
    ''' alone never clears a caption that was highlighted earlier.
    ''' </summary>
    Private Sub colr(ByVal cole As Integer)


        ' Valid sections run from 1 to 62. Any other cole, including 0, negative numbers or
        ' anything above 62, matches no branch and leaves every label as it was. The
        ' section-to-label pairing is fixed by this chain and does not follow the label numbers.
        ' For example, sections 5, 6 and 7 map to Label93, Label92 and Label91, and section 8 maps
        ' to Label46. A new section needs its own branch here.
        If (cole = 1) Then

            ' close_lan is compared as the text "1", "2" or "3". The red colour is set inside each
            ' of these three branches. So any other language value leaves both the font and the
            ' colour unchanged, not just the size.
            If close_lan = "1" Then
                ' A new Font carrying only the Underline style replaces the label's whole font.
                ' Any bold or italic style, other family or other size the label had before is
                ' dropped. The size is in points, so 15 pt comes to 20 px at 96 DPI (15 × 96 /
                ' 72).
                Label87.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                ' Red is the active marker for every section and every language. The language only
                ' decides the font size.
                Label87.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                ' Language "2" uses a smaller size than languages "1" and "3". For example, 11 pt
                ' comes to about 14.7 px at 96 DPI (11 × 96 / 72), against 20 px for 15 pt.
                Label87.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                ' Font and ForeColor are separate properties, so the order of these two
                ' assignments does not matter. After language "2", Label87 ends up as 11 pt
                ' underlined Arial in red, whatever font and colour it had before.
                Label87.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                ' Language "3" repeats the size used for "1". If one of them changes, the other
                ' branch of the same section must change too if the two are to stay equal.
                Label87.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                ' Calling colr(1) again with the same language builds another Font with the same
                ' family, size and style. The visible result is therefore unchanged by a repeated
                ' call.
                Label87.ForeColor = Color.Red

            End If
        ElseIf (cole = 2) Then

            ' Sections 1 to 4 use Label87 to Label90 in rising order. cole = 2 reaches this test
            ' after one failed comparison (cole = 1), and only Label88 is touched.
            If close_lan = "1" Then
                ' Each section below repeats the same three-way pattern as section 1. Only the
                ' label differs, plus the size for language "2" in sections 56 to 59.
                Label88.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label88.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                ' Label88 gets 11 pt here for language "2". Label87 keeps whatever it had, even if
                ' colr(1) ran just before, so both captions can end up red at once.
                Label88.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label88.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label88.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label88.ForeColor = Color.Red

            End If

        ElseIf (cole = 3) Then


            ' Section 3 is matched on the third integer test, after cole = 1 and cole = 2 fail.
            ' The language tests then run in the order "1", "2", "3" and stop at the first one
            ' that is equal.
            If close_lan = "1" Then
                Label89.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label89.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label89.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label89.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label89.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label89.ForeColor = Color.Red

            End If


        ElseIf (cole = 4) Then


            ' Section 4's Label90 is the last of the rising run. Section 5 jumps to a higher label
            ' number, so editing one branch while assuming consecutive numbering would highlight
            ' the wrong caption.
            If close_lan = "1" Then
                Label90.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label90.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label90.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label90.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label90.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label90.ForeColor = Color.Red

            End If


        ElseIf (cole = 5) Then

            ' Section 5 is where the label order turns back down. With close_lan "3", Label93
            ' becomes 15 pt underlined and red, while section 4's Label90 is left alone.
            If close_lan = "1" Then
                Label93.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label93.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label93.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label93.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label93.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label93.ForeColor = Color.Red

            End If
        ElseIf (cole = 6) Then

            ' The pairing of section 6 with Label92 lives only in these six lines. Pointing the
            ' section at another label means changing all three language branches together, or the
            ' languages will mark different captions.
            If close_lan = "1" Then
                Label92.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label92.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label92.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label92.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label92.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label92.ForeColor = Color.Red

            End If
        ElseIf (cole = 7) Then


            ' cole = 7 is matched only after six integer comparisons fail. For close_lan "2",
            ' Label91 gets 11 pt, which is about 18.3 px at 120 DPI (11 × 120 / 72), against 25 px
            ' for 15 pt.
            If close_lan = "1" Then
                Label91.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label91.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label91.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label91.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label91.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label91.ForeColor = Color.Red

            End If
        ElseIf (cole = 8) Then


            ' Sections 8, 9 and 10 use labels in the forties, which are not in section order. The
            ' sizes stay 15, 11 and 15 pt for languages "1", "2" and "3".
            If close_lan = "1" Then
                Label46.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label46.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label46.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label46.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label46.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label46.ForeColor = Color.Red

            End If


        ElseIf (cole = 9) Then


            ' An ElseIf chain runs at most one branch. So one call can never change both section
            ' 8's Label46 and section 9's Label47, even though their label numbers are next to
            ' each other.
            If close_lan = "1" Then
                Label47.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label47.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label47.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label47.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label47.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label47.ForeColor = Color.Red

            End If
        ElseIf (cole = 10) Then


            ' Label45 has a lower number than both earlier labels in this run (46 and 47). This is
            ' another place where section order and label numbering disagree.
            If close_lan = "1" Then
                Label45.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label45.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label45.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label45.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label45.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label45.ForeColor = Color.Red

            End If


        ElseIf (cole = 11) Then


            ' Section 11 is the last filled branch before the empty section 12. colr(11) with
            ' close_lan "2" sets Label59 to 11 pt underlined Arial in red, after ten failed cole
            ' tests.
            If close_lan = "1" Then
                Label59.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label59.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label59.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label59.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label59.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label59.ForeColor = Color.Red

            End If
        ElseIf (cole = 12) Then

        ElseIf (cole = 13) Then

            ' Section 12 has an empty branch. So cole = 12 is matched there and nothing changes;
            ' it does not fall through to the section 13 code here.
            If close_lan = "1" Then
                ' Section 13 maps to Label39. cole = 13 needs twelve failed tests before this code
                ' runs, and that count includes the empty cole = 12 branch.
                Label39.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label39.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label39.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label39.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label39.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label39.ForeColor = Color.Red

            End If
        ElseIf (cole = 14) Then


            ' Sections 13 to 16 use Label39, Label40, Label42 and Label41. The last two numbers
            ' are swapped relative to section order.
            If close_lan = "1" Then
                Label40.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label40.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label40.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label40.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label40.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label40.ForeColor = Color.Red

            End If
        ElseIf (cole = 15) Then


            ' Label42 belongs to section 15, one number above section 16's Label41. Any change
            ' meant for one of these two captions has to be checked against this pairing.
            If close_lan = "1" Then
                Label42.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label42.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label42.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label42.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label42.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label42.ForeColor = Color.Red

            End If
        ElseIf (cole = 16) Then


            ' With close_lan "3", colr(16) gives Label41 a 15 pt underlined font. That is 30 px at
            ' 144 DPI (15 × 144 / 72). This branch is reached after fifteen failed cole tests.
            If close_lan = "1" Then
                Label41.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label41.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label41.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label41.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label41.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label41.ForeColor = Color.Red

            End If
        ElseIf (cole = 17) Then


            ' Section 17 jumps to Label129. The size depends only on close_lan and not on the
            ' label, so this branch keeps the 15, 11, 15 pt pattern.
            If close_lan = "1" Then
                Label129.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label129.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label129.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label129.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label129.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label129.ForeColor = Color.Red

            End If
        ElseIf (cole = 18) Then


            ' Section 18 uses Label133. If close_lan is a String that is Nothing, Visual Basic
            ' compares it as the empty string, so none of "1", "2" or "3" matches and Label133
            ' keeps its font and colour.
            If close_lan = "1" Then
                Label133.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label133.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label133.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label133.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label133.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label133.ForeColor = Color.Red

            End If


        ElseIf (cole = 19) Then

            ' Section 19 uses Label199, the highest label number before section 26. At 96 DPI,
            ' language "1" gives 20 px and language "2" gives about 14.7 px. That makes language
            ' "2" about 73 percent of the others (11 / 15).
            If close_lan = "1" Then
                Label199.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label199.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label199.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label199.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label199.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label199.ForeColor = Color.Red

            End If
        ElseIf (cole = 20) Then

            ' Sections 20 to 23 use Label108, Label107, Label106 and Label105, so the label number
            ' falls by one for each section. cole = 20 is matched after nineteen failed tests.
            If close_lan = "1" Then
                Label108.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label108.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label108.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label108.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label108.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label108.ForeColor = Color.Red

            End If

        ElseIf (cole = 21) Then
            ' Section 21 highlights Label107. A close_lan with extra characters, such as " 1" or
            ' "1 ", is not equal to "1", so it falls through all three tests and nothing changes.
            If close_lan = "1" Then
                Label107.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label107.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label107.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label107.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label107.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label107.ForeColor = Color.Red


            End If

        ElseIf (cole = 22) Then

            ' Section 22 highlights Label106 with the usual sizes. Its two blank lines before End
            ' If have no effect on which branch runs.
            If close_lan = "1" Then
                Label106.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label106.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label106.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label106.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label106.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label106.ForeColor = Color.Red


            End If

        ElseIf (cole = 23) Then

            ' Section 23's Label105 ends the falling run that began at section 20. Section 24
            ' jumps back up to Label195.
            If close_lan = "1" Then
                Label105.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label105.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label105.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label105.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label105.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label105.ForeColor = Color.Red

            End If
        ElseIf (cole = 24) Then


            ' Section 24 uses Label195. For close_lan "1" the label becomes 15 pt, which is 25 px
            ' at 120 DPI (15 × 120 / 72).
            If close_lan = "1" Then
                Label195.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label195.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label195.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label195.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label195.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label195.ForeColor = Color.Red

            End If

        ElseIf (cole = 25) Then
            ' Section 25 uses Label84, which is far below the label numbers of the sections on
            ' either side. The chain is the only place that records this pairing.
            If close_lan = "1" Then
                Label84.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label84.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label84.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label84.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label84.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label84.ForeColor = Color.Red

            End If


        ElseIf (cole = 26) Then


            ' Section 26 uses Label217. cole = 26 is matched after twenty-five failed integer
            ' tests, so later sections cost slightly more comparisons on each call.
            If close_lan = "1" Then
                Label217.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label217.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label217.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label217.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label217.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label217.ForeColor = Color.Red

            End If


        ElseIf (cole = 27) Then

            ' Section 27 uses Label222, the highest label number in the whole chain. The sizes
            ' follow the common 15, 11, 15 pt pattern.
            If close_lan = "1" Then
                Label222.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label222.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label222.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label222.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label222.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label222.ForeColor = Color.Red

            End If
        ElseIf (cole = 28) Then

            ' Section 28 highlights Label197. Marking it does not unmark section 27's Label222 or
            ' any other label.
            If close_lan = "1" Then
                Label197.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label197.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label197.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label197.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label197.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label197.ForeColor = Color.Red

            End If

        ElseIf (cole = 29) Then

            ' Sections 29 to 33 use Label54, Label52, Label137, Label51 and Label53. Label137 in
            ' the middle breaks the run of fifties.
            If close_lan = "1" Then
                Label54.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label54.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label54.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label54.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label54.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label54.ForeColor = Color.Red

            End If
        ElseIf (cole = 30) Then
            ' Section 30 highlights Label52. For close_lan "2", that is 11 pt, or exactly 22 px at
            ' 144 DPI (11 × 144 / 72).
            If close_lan = "1" Then
                Label52.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label52.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label52.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label52.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label52.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label52.ForeColor = Color.Red

            End If

        ElseIf (cole = 31) Then
            ' Section 31 uses Label137, one number below section 52's Label138. Those two are far
            ' apart in section order despite their close label numbers.
            If close_lan = "1" Then
                Label137.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label137.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label137.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label137.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label137.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label137.ForeColor = Color.Red
            End If
        ElseIf (cole = 32) Then
            ' Section 32 highlights Label51. The font is replaced, not merged, so a bold style the
            ' label had before is lost here too.
            If close_lan = "1" Then
                Label51.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label51.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label51.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label51.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label51.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label51.ForeColor = Color.Red
            End If
        ElseIf (cole = 33) Then
            ' Section 33 uses Label53 and closes the group of fifties that began at section 29.
            If close_lan = "1" Then
                Label53.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label53.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label53.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label53.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label53.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label53.ForeColor = Color.Red
            End If
        ElseIf (cole = 34) Then
            ' Section 34 uses Label69. cole = 34 reaches this test after thirty-three failed
            ' comparisons.
            If close_lan = "1" Then
                Label69.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label69.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label69.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label69.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label69.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label69.ForeColor = Color.Red
            End If
        ElseIf (cole = 35) Then
            ' Sections 35 and 36 use Label61 and Label60, so the label number drops by one as the
            ' section rises.
            If close_lan = "1" Then
                Label61.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label61.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label61.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label61.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label61.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label61.ForeColor = Color.Red
            End If
        ElseIf (cole = 36) Then
            ' Section 36 highlights Label60. With close_lan "3" it gets the same 15 pt as language
            ' "1".
            If close_lan = "1" Then
                Label60.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label60.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label60.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label60.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label60.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label60.ForeColor = Color.Red
            End If
        ElseIf (cole = 37) Then
            ' Section 37 uses Label72, the highest of the labels in the sixties and seventies used
            ' here (60 to 72).
            If close_lan = "1" Then
                Label72.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label72.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label72.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label72.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label72.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label72.ForeColor = Color.Red
            End If
        ElseIf (cole = 38) Then
            ' Section 38 uses Label36, the lowest label number outside sections 56 to 62.
            If close_lan = "1" Then
                Label36.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label36.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label36.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label36.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label36.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label36.ForeColor = Color.Red
            End If
        ElseIf (cole = 39) Then
            ' Section 39 highlights Label56 with the usual sizes of 15, 11 and 15 pt.
            If close_lan = "1" Then
                Label56.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label56.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label56.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label56.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label56.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label56.ForeColor = Color.Red
            End If
        ElseIf (cole = 40) Then
            ' Section 40 uses Label50. cole = 40 is matched after thirty-nine failed tests.
            If close_lan = "1" Then
                Label50.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label50.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label50.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label50.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label50.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label50.ForeColor = Color.Red
            End If
        ElseIf (cole = 41) Then
            ' Section 41 highlights Label58. Language "2" gives about 14.7 px at 96 DPI, against
            ' 20 px for the other two languages.
            If close_lan = "1" Then
                Label58.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label58.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label58.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label58.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label58.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label58.ForeColor = Color.Red
            End If
        ElseIf (cole = 42) Then
            ' Section 42 uses Label214, which sits between section 26's Label217 and the
            ' high-numbered labels of sections 45 and 54.
            If close_lan = "1" Then
                Label214.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label214.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label214.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label214.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label214.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label214.ForeColor = Color.Red
            End If
        ElseIf (cole = 43) Then
            ' Sections 43 and 44 use Label67 and Label65. Label66 belongs to section 51, not to a
            ' section in between.
            If close_lan = "1" Then
                Label67.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label67.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label67.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label67.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label67.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label67.ForeColor = Color.Red
            End If

        ElseIf (cole = 44) Then
            ' Section 44 highlights Label65. The three language branches differ only in the font
            ' size argument.
            If close_lan = "1" Then
                Label65.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label65.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label65.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label65.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label65.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label65.ForeColor = Color.Red
            End If
        ElseIf (cole = 45) Then
            ' Section 45 uses Label166, one below section 54's Label167.
            If close_lan = "1" Then
                Label166.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label166.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label166.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label166.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label166.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label166.ForeColor = Color.Red
            End If
        ElseIf (cole = 46) Then
            ' Section 46 highlights Label64. For language "2", the font is 11 pt.
            If close_lan = "1" Then
                Label64.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label64.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label64.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label64.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label64.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label64.ForeColor = Color.Red
            End If
        ElseIf (cole = 47) Then
            ' Sections 47 and 48 use Label70 and Label71, one of the few places where consecutive
            ' sections have rising consecutive labels.
            If close_lan = "1" Then
                Label70.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label70.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label70.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label70.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label70.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label70.ForeColor = Color.Red
            End If
        ElseIf (cole = 48) Then
            ' Section 48 highlights Label71. cole = 48 is matched after forty-seven failed integer
            ' tests.
            If close_lan = "1" Then
                Label71.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label71.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label71.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label71.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label71.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label71.ForeColor = Color.Red
            End If

        ElseIf (cole = 49) Then
            ' Sections 49 and 50 use Label62 and Label63, and section 51 follows with Label66.
            If close_lan = "1" Then
                Label62.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label62.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label62.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label62.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label62.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label62.ForeColor = Color.Red
            End If

        ElseIf (cole = 50) Then
            ' Section 50 highlights Label63. With close_lan "1" it is 15 pt, or 25 px at 120 DPI.
            If close_lan = "1" Then
                Label63.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label63.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label63.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label63.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label63.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label63.ForeColor = Color.Red
            End If

        ElseIf (cole = 51) Then
            ' Section 51 uses Label66. Its blank line before the next ElseIf has no effect on the
            ' matching.
            If close_lan = "1" Then
                Label66.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label66.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label66.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label66.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label66.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label66.ForeColor = Color.Red
            End If

        ElseIf (cole = 52) Then
            ' Sections 52 and 53 use Label138 and Label139. These follow section 31's Label137 in
            ' number but not in section order.
            If close_lan = "1" Then
                Label138.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label138.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label138.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label138.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label138.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label138.ForeColor = Color.Red
            End If
        ElseIf (cole = 53) Then
            ' Section 53 highlights Label139 with the common 15, 11, 15 pt pattern.
            If close_lan = "1" Then
                Label139.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label139.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label139.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label139.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label139.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label139.ForeColor = Color.Red
            End If
        ElseIf (cole = 54) Then
            ' Section 54 uses Label167. For language "2", the size is 11 pt, like every section
            ' before 56.
            If close_lan = "1" Then
                Label167.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label167.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label167.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label167.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label167.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label167.ForeColor = Color.Red
            End If
        ElseIf (cole = 55) Then
            ' Section 55 uses Label216. It is the last section whose language "2" size is 11 pt,
            ' before the larger sizes of sections 56 to 59.
            If close_lan = "1" Then
                Label216.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label216.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label216.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label216.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label216.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label216.ForeColor = Color.Red
            End If

        ElseIf (cole = 56) Then
            ' Section 56 is matched after fifty-five failed tests. Its language "1" and "3"
            ' branches keep the usual 15 pt.
            If close_lan = "1" Then
                ' Sections 56 to 62 use Label2, Label17, Label18, Label19, Label16, Label24 and
                ' Label14, in that order.
                Label2.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label2.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                ' For sections 56, 57 and 58, language "2" uses 12.75 pt instead of 11 pt. At 96
                ' DPI that is exactly 17 px (12.75 × 96 / 72). The literal 12.75 is a Double and
                ' converts to the Single size argument without loss.
                Label2.Font = (New Font("Arial", 12.75, FontStyle.Underline))
                ' With 12.75 pt, language "2" is 85 percent of the 15 pt size (12.75 / 15),
                ' against about 73 percent (11 / 15) in most other sections.
                Label2.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label2.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label2.ForeColor = Color.Red
            End If
        ElseIf (cole = 57) Then
            ' Section 57 differs from section 56 only in its label.
            If close_lan = "1" Then
                Label17.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label17.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                ' Same 12.75 pt size for language "2" as section 56. Languages "1" and "3" stay at
                ' 15 pt.
                Label17.Font = (New Font("Arial", 12.75, FontStyle.Underline))
                Label17.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label17.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label17.ForeColor = Color.Red
            End If
        ElseIf (cole = 58) Then
            ' Section 58 highlights Label18. At 144 DPI its language "2" size is 25.5 px (12.75 ×
            ' 144 / 72).
            If close_lan = "1" Then
                Label18.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label18.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                ' Section 58 is the last one that uses 12.75 pt for language "2".
                Label18.Font = (New Font("Arial", 12.75, FontStyle.Underline))
                Label18.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label18.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label18.ForeColor = Color.Red
            End If
        ElseIf (cole = 59) Then
            ' Section 59 highlights Label19. cole = 59 is matched after fifty-eight failed tests.
            If close_lan = "1" Then
                Label19.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label19.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                ' Section 59 uses 13 pt for language "2", which is 0.25 pt more than sections 56
                ' to 58. At 96 DPI that is about 17.3 px, against 17 px for 12.75 pt.
                Label19.Font = (New System.Drawing.Font("Arial", 13, System.Drawing.FontStyle.Underline))
                Label19.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label19.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label19.ForeColor = Color.Red
            End If
        ElseIf (cole = 60) Then
            ' Section 60 highlights Label16 with the usual sizes of 15, 11 and 15 pt.
            If close_lan = "1" Then
                Label16.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label16.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                ' From section 60 onward, language "2" goes back to 11 pt, like sections 1 to 55.
                Label16.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label16.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label16.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label16.ForeColor = Color.Red
            End If
        ElseIf (cole = 61) Then
            ' Section 61 highlights Label24. For close_lan "2" it is 11 pt, or about 18.3 px at
            ' 120 DPI.
            If close_lan = "1" Then
                Label24.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label24.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label24.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label24.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                Label24.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label24.ForeColor = Color.Red
            End If
        ElseIf (cole = 62) Then
            ' cole = 62 has the longest path through the chain, with sixty-one failed integer
            ' tests before this branch.
            If close_lan = "1" Then
                Label14.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                Label14.ForeColor = Color.Red
            ElseIf close_lan = "2" Then
                Label14.Font = (New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Underline))
                Label14.ForeColor = Color.Red
            ElseIf close_lan = "3" Then
                ' Label14's font is replaced whole, like every other branch. The previous style
                ' and size are not kept.
                Label14.Font = (New System.Drawing.Font("Arial", 15, System.Drawing.FontStyle.Underline))
                ' Section 62 is the highest number handled. Any larger cole leaves the chain
                ' without a match, so no label is changed.
                Label14.ForeColor = Color.Red
            End If
        End If

    End Sub

End Class
