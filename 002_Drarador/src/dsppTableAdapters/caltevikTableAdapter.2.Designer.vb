Option Strict Off
Option Explicit On

Namespace dsppTableAdapters
    
    Partial Public Class caltevikTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
                    ByVal jalronor1 As String,  _
                    ByVal jalronor2 As String,  _
                    ByVal jalronor3 As String,  _
                    ByVal jalronor4 As String,  _
                    ByVal jalronor5 As String,  _
                    ByVal jalronor6 As String,  _
                    ByVal jalronor7 As String,  _
                    ByVal jalronor8 As String,  _
                    ByVal jalronor9 As String,  _
                    ByVal jalronor10 As String,  _
                    ByVal jalronor11 As String,  _
                    ByVal jalronor12 As String,  _
                    ByVal jalronor13 As String,  _
                    ByVal jalronor14 As String,  _
                    ByVal jalronor15 As String,  _
                    ByVal jalronor16 As String,  _
                    ByVal jalronor17 As String,  _
                    ByVal jalronor18 As String,  _
                    ByVal jalronor19 As String,  _
                    ByVal jalronor20 As String,  _
                    ByVal jalronor21 As String,  _
                    ByVal jalronor22 As String,  _
                    ByVal jalronor23 As String,  _
                    ByVal jalronor24 As String,  _
                    ByVal jalronor25 As String,  _
                    ByVal jalronor26 As String,  _
                    ByVal jalronor27 As String,  _
                    ByVal jalronor28 As String,  _
                    ByVal jalronor29 As String,  _
                    ByVal jalronor30 As String,  _
                    ByVal jalronor31 As String,  _
                    ByVal jalronor32 As String,  _
                    ByVal jalronor33 As String,  _
                    ByVal jalronor34 As String,  _
                    ByVal jalronor35 As String,  _
                    ByVal jalronor36 As String,  _
                    ByVal jalronor37 As String,  _
                    ByVal jalronor38 As String,  _
                    ByVal jalronor39 As String,  _
                    ByVal jalronor40 As String,  _
                    ByVal jalronor41 As String,  _
                    ByVal jalronor42 As String,  _
                    ByVal jalronor43 As String,  _
                    ByVal jalronor44 As String,  _
                    ByVal jalronor45 As String,  _
                    ByVal jalronor46 As String,  _
                    ByVal jalronor47 As String,  _
                    ByVal jalronor48 As String,  _
                    ByVal jalronor49 As String,  _
                    ByVal jalronor50 As String,  _
                    ByVal tba1 As String,  _
                    ByVal tba2 As String,  _
                    ByVal tba3 As String,  _
                    ByVal tba4 As String,  _
                    ByVal tba5 As String,  _
                    ByVal tba6 As String,  _
                    ByVal tba7 As String,  _
                    ByVal tba8 As String,  _
                    ByVal tba9 As String,  _
                    ByVal tba10 As String,  _
                    ByVal tba11 As String,  _
                    ByVal tba12 As String,  _
                    ByVal tba13 As String,  _
                    ByVal tba14 As String,  _
                    ByVal tba15 As String,  _
                    ByVal tba16 As String,  _
                    ByVal tba17 As String,  _
                    ByVal tba18 As String,  _
                    ByVal tba19 As String,  _
                    ByVal tba20 As String,  _
                    ByVal tba21 As String,  _
                    ByVal tba22 As String,  _
                    ByVal tba23 As String,  _
                    ByVal tba24 As String,  _
                    ByVal tba25 As String,  _
                    ByVal tba26 As String,  _
                    ByVal tba27 As String,  _
                    ByVal tba28 As String,  _
                    ByVal tba29 As String,  _
                    ByVal tba30 As String,  _
                    ByVal tba31 As String,  _
                    ByVal tba32 As String,  _
                    ByVal tba33 As String,  _
                    ByVal tba34 As String,  _
                    ByVal tba35 As String,  _
                    ByVal tba36 As String,  _
                    ByVal tba37 As String,  _
                    ByVal tba38 As String,  _
                    ByVal tba39 As String,  _
                    ByVal tba40 As String,  _
                    ByVal tba41 As String,  _
                    ByVal tba42 As String,  _
                    ByVal tba43 As String,  _
                    ByVal tba44 As String,  _
                    ByVal tba45 As String,  _
                    ByVal tba46 As String,  _
                    ByVal tba47 As String,  _
                    ByVal tba48 As String,  _
                    ByVal tba49 As String,  _
                    ByVal tba50 As String,  _
                    ByVal tba51 As String,  _
                    ByVal tba52 As String,  _
                    ByVal tba53 As String,  _
                    ByVal tba54 As String,  _
                    ByVal tba55 As String,  _
                    ByVal tba56 As String,  _
                    ByVal tba57 As String,  _
                    ByVal tba58 As String,  _
                    ByVal tba59 As String,  _
                    ByVal tba60 As String,  _
                    ByVal tba61 As String,  _
                    ByVal tba62 As String,  _
                    ByVal tba63 As String,  _
                    ByVal tba64 As String,  _
                    ByVal tba65 As String,  _
                    ByVal tba66 As String,  _
                    ByVal tba67 As String,  _
                    ByVal tba68 As String,  _
                    ByVal tba69 As String,  _
                    ByVal tba70 As String,  _
                    ByVal tba71 As String,  _
                    ByVal tba72 As String,  _
                    ByVal tba73 As String,  _
                    ByVal tba74 As String,  _
                    ByVal tba75 As String,  _
                    ByVal tba76 As String,  _
                    ByVal tba77 As String,  _
                    ByVal tba78 As String,  _
                    ByVal tba79 As String,  _
                    ByVal tba80 As String,  _
                    ByVal tba81 As String,  _
                    ByVal tba82 As String,  _
                    ByVal tba83 As String,  _
                    ByVal tba84 As String,  _
                    ByVal tba85 As String,  _
                    ByVal tba86 As String,  _
                    ByVal tba87 As String,  _
                    ByVal tba88 As String,  _
                    ByVal tba89 As String,  _
                    ByVal tba90 As String,  _
                    ByVal tba91 As String,  _
                    ByVal tba92 As String,  _
                    ByVal tba93 As String,  _
                    ByVal tba94 As String,  _
                    ByVal tba95 As String,  _
                    ByVal tba96 As String,  _
                    ByVal tba97 As String,  _
                    ByVal tba98 As String,  _
                    ByVal tba99 As String,  _
                    ByVal tba100 As String) As Integer
            If (jalronor1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(jalronor1,String)
            End If
            If (jalronor2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(jalronor2,String)
            End If
            If (jalronor3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(jalronor3,String)
            End If
            If (jalronor4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(jalronor4,String)
            End If
            If (jalronor5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(jalronor5,String)
            End If
            If (jalronor6 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(jalronor6,String)
            End If
            If (jalronor7 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(jalronor7,String)
            End If
            If (jalronor8 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(jalronor8,String)
            End If
            If (jalronor9 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(jalronor9,String)
            End If
            If (jalronor10 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(jalronor10,String)
            End If
            If (jalronor11 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(jalronor11,String)
            End If
            If (jalronor12 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(jalronor12,String)
            End If
            If (jalronor13 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(jalronor13,String)
            End If
            If (jalronor14 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(jalronor14,String)
            End If
            If (jalronor15 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(jalronor15,String)
            End If
            If (jalronor16 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(jalronor16,String)
            End If
            If (jalronor17 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(jalronor17,String)
            End If
            If (jalronor18 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(jalronor18,String)
            End If
            If (jalronor19 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(jalronor19,String)
            End If
            If (jalronor20 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(jalronor20,String)
            End If
            If (jalronor21 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(jalronor21,String)
            End If
            If (jalronor22 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(jalronor22,String)
            End If
            If (jalronor23 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(jalronor23,String)
            End If
            If (jalronor24 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(jalronor24,String)
            End If
            If (jalronor25 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(jalronor25,String)
            End If
            If (jalronor26 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(jalronor26,String)
            End If
            If (jalronor27 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(jalronor27,String)
            End If
            If (jalronor28 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(jalronor28,String)
            End If
            If (jalronor29 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(jalronor29,String)
            End If
            If (jalronor30 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(jalronor30,String)
            End If
            If (jalronor31 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(jalronor31,String)
            End If
            If (jalronor32 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(jalronor32,String)
            End If
            If (jalronor33 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(jalronor33,String)
            End If
            If (jalronor34 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(jalronor34,String)
            End If
            If (jalronor35 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(jalronor35,String)
            End If
            If (jalronor36 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(jalronor36,String)
            End If
            If (jalronor37 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(jalronor37,String)
            End If
            If (jalronor38 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(jalronor38,String)
            End If
            If (jalronor39 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(jalronor39,String)
            End If
            If (jalronor40 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(jalronor40,String)
            End If
            If (jalronor41 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(jalronor41,String)
            End If
            If (jalronor42 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(jalronor42,String)
            End If
            If (jalronor43 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(jalronor43,String)
            End If
            If (jalronor44 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(jalronor44,String)
            End If
            If (jalronor45 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(jalronor45,String)
            End If
            If (jalronor46 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(jalronor46,String)
            End If
            If (jalronor47 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(jalronor47,String)
            End If
            If (jalronor48 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(jalronor48,String)
            End If
            If (jalronor49 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(jalronor49,String)
            End If
            If (jalronor50 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(jalronor50,String)
            End If
            If (tba1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(tba1,String)
            End If
            If (tba2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(tba2,String)
            End If
            If (tba3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(tba3,String)
            End If
            If (tba4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(tba4,String)
            End If
            If (tba5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(tba5,String)
            End If
            If (tba6 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(tba6,String)
            End If
            If (tba7 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(tba7,String)
            End If
            If (tba8 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(tba8,String)
            End If
            If (tba9 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(tba9,String)
            End If
            If (tba10 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(tba10,String)
            End If
            If (tba11 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(tba11,String)
            End If
            If (tba12 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(tba12,String)
            End If
            If (tba13 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(tba13,String)
            End If
            If (tba14 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(tba14,String)
            End If
            If (tba15 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(64).Value = CType(tba15,String)
            End If
            If (tba16 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(65).Value = CType(tba16,String)
            End If
            If (tba17 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(tba17,String)
            End If
            If (tba18 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(tba18,String)
            End If
            If (tba19 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(tba19,String)
            End If
            If (tba20 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(69).Value = CType(tba20,String)
            End If
            If (tba21 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(70).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(70).Value = CType(tba21,String)
            End If
            If (tba22 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(71).Value = CType(tba22,String)
            End If
            If (tba23 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(72).Value = CType(tba23,String)
            End If
            If (tba24 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(73).Value = CType(tba24,String)
            End If
            If (tba25 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(74).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(74).Value = CType(tba25,String)
            End If
            If (tba26 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(75).Value = CType(tba26,String)
            End If
            If (tba27 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(76).Value = CType(tba27,String)
            End If
            If (tba28 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(77).Value = CType(tba28,String)
            End If
            If (tba29 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(78).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(78).Value = CType(tba29,String)
            End If
            If (tba30 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(79).Value = CType(tba30,String)
            End If
            If (tba31 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(80).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(80).Value = CType(tba31,String)
            End If
            If (tba32 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(81).Value = CType(tba32,String)
            End If
            If (tba33 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(82).Value = CType(tba33,String)
            End If
            If (tba34 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(83).Value = CType(tba34,String)
            End If
            If (tba35 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(84).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(84).Value = CType(tba35,String)
            End If
            If (tba36 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(85).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(85).Value = CType(tba36,String)
            End If
            If (tba37 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(86).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(86).Value = CType(tba37,String)
            End If
            If (tba38 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(87).Value = CType(tba38,String)
            End If
            If (tba39 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(88).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(88).Value = CType(tba39,String)
            End If
            If (tba40 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(89).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(89).Value = CType(tba40,String)
            End If
            If (tba41 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(90).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(90).Value = CType(tba41,String)
            End If
            If (tba42 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(91).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(91).Value = CType(tba42,String)
            End If
            If (tba43 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(92).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(92).Value = CType(tba43,String)
            End If
            If (tba44 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(93).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(93).Value = CType(tba44,String)
            End If
            If (tba45 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(94).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(94).Value = CType(tba45,String)
            End If
            If (tba46 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(95).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(95).Value = CType(tba46,String)
            End If
            If (tba47 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(96).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(96).Value = CType(tba47,String)
            End If
            If (tba48 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(97).Value = CType(tba48,String)
            End If
            If (tba49 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(98).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(98).Value = CType(tba49,String)
            End If
            If (tba50 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(99).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(99).Value = CType(tba50,String)
            End If
            If (tba51 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(100).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(100).Value = CType(tba51,String)
            End If
            If (tba52 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(101).Value = CType(tba52,String)
            End If
            If (tba53 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(102).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(102).Value = CType(tba53,String)
            End If
            If (tba54 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(103).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(103).Value = CType(tba54,String)
            End If
            If (tba55 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(104).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(104).Value = CType(tba55,String)
            End If
            If (tba56 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(105).Value = CType(tba56,String)
            End If
            If (tba57 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(106).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(106).Value = CType(tba57,String)
            End If
            If (tba58 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(107).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(107).Value = CType(tba58,String)
            End If
            If (tba59 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(108).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(108).Value = CType(tba59,String)
            End If
            If (tba60 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(109).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(109).Value = CType(tba60,String)
            End If
            If (tba61 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(110).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(110).Value = CType(tba61,String)
            End If
            If (tba62 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(111).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(111).Value = CType(tba62,String)
            End If
            If (tba63 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(112).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(112).Value = CType(tba63,String)
            End If
            If (tba64 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(113).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(113).Value = CType(tba64,String)
            End If
            If (tba65 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(114).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(114).Value = CType(tba65,String)
            End If
            If (tba66 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(115).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(115).Value = CType(tba66,String)
            End If
            If (tba67 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(116).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(116).Value = CType(tba67,String)
            End If
            If (tba68 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(117).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(117).Value = CType(tba68,String)
            End If
            If (tba69 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(118).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(118).Value = CType(tba69,String)
            End If
            If (tba70 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(119).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(119).Value = CType(tba70,String)
            End If
            If (tba71 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(120).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(120).Value = CType(tba71,String)
            End If
            If (tba72 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(121).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(121).Value = CType(tba72,String)
            End If
            If (tba73 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(122).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(122).Value = CType(tba73,String)
            End If
            If (tba74 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(123).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(123).Value = CType(tba74,String)
            End If
            If (tba75 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(124).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(124).Value = CType(tba75,String)
            End If
            If (tba76 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(125).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(125).Value = CType(tba76,String)
            End If
            If (tba77 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(126).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(126).Value = CType(tba77,String)
            End If
            If (tba78 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(127).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(127).Value = CType(tba78,String)
            End If
            If (tba79 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(128).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(128).Value = CType(tba79,String)
            End If
            If (tba80 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(129).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(129).Value = CType(tba80,String)
            End If
            If (tba81 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(130).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(130).Value = CType(tba81,String)
            End If
            If (tba82 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(131).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(131).Value = CType(tba82,String)
            End If
            If (tba83 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(132).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(132).Value = CType(tba83,String)
            End If
            If (tba84 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(133).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(133).Value = CType(tba84,String)
            End If
            If (tba85 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(134).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(134).Value = CType(tba85,String)
            End If
            If (tba86 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(135).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(135).Value = CType(tba86,String)
            End If
            If (tba87 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(136).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(136).Value = CType(tba87,String)
            End If
            If (tba88 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(137).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(137).Value = CType(tba88,String)
            End If
            If (tba89 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(138).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(138).Value = CType(tba89,String)
            End If
            If (tba90 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(139).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(139).Value = CType(tba90,String)
            End If
            If (tba91 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(140).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(140).Value = CType(tba91,String)
            End If
            If (tba92 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(141).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(141).Value = CType(tba92,String)
            End If
            If (tba93 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(142).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(142).Value = CType(tba93,String)
            End If
            If (tba94 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(143).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(143).Value = CType(tba94,String)
            End If
            If (tba95 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(144).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(144).Value = CType(tba95,String)
            End If
            If (tba96 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(145).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(145).Value = CType(tba96,String)
            End If
            If (tba97 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(146).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(146).Value = CType(tba97,String)
            End If
            If (tba98 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(147).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(147).Value = CType(tba98,String)
            End If
            If (tba99 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(148).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(148).Value = CType(tba99,String)
            End If
            If (tba100 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(149).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(149).Value = CType(tba100,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
