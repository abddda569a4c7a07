Namespace dspp_caltevikTableAdapters
    
    Partial Public Class caltevikTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal jalronor1 As String, ByVal jalronor2 As String, ByVal jalronor3 As String, ByVal jalronor4 As String, ByVal jalronor5 As String, ByVal jalronor6 As String, ByVal jalronor7 As String, ByVal jalronor8 As String, ByVal jalronor9 As String, ByVal jalronor10 As String, ByVal jalronor11 As String, ByVal jalronor12 As String, ByVal jalronor13 As String, ByVal jalronor14 As String, ByVal jalronor15 As String, ByVal jalronor16 As String, ByVal jalronor17 As String, ByVal jalronor18 As String, ByVal jalronor19 As String, ByVal jalronor20 As String, ByVal jalronor21 As String, ByVal jalronor22 As String, ByVal jalronor23 As String, ByVal jalronor24 As String, ByVal jalronor25 As String, ByVal jalronor26 As String, ByVal jalronor27 As String, ByVal jalronor28 As String, ByVal jalronor29 As String, ByVal jalronor30 As String, ByVal jalronor31 As String, ByVal jalronor32 As String, ByVal jalronor33 As String, ByVal jalronor34 As String, ByVal jalronor35 As String, ByVal jalronor36 As String, ByVal jalronor37 As String, ByVal jalronor38 As String, ByVal jalronor39 As String, ByVal jalronor40 As String, ByVal jalronor41 As String, ByVal jalronor42 As String, ByVal jalronor43 As String, ByVal jalronor44 As String, ByVal jalronor45 As String, ByVal jalronor46 As String, ByVal jalronor47 As String, ByVal jalronor48 As String, ByVal jalronor49 As String, ByVal jalronor50 As String, ByVal tba1 As String, ByVal tba2 As String, ByVal tba3 As String, ByVal tba4 As String, ByVal tba5 As String, ByVal tba6 As String, ByVal tba7 As String, ByVal tba8 As String, ByVal tba9 As String, ByVal tba10 As String, ByVal tba11 As String, ByVal tba12 As String, ByVal tba13 As String, ByVal tba14 As String, ByVal tba15 As String, ByVal tba16 As String, ByVal tba17 As String, ByVal tba18 As String, ByVal tba19 As String, ByVal tba20 As String, ByVal tba21 As String, ByVal tba22 As String, ByVal tba23 As String, ByVal tba24 As String, ByVal tba25 As String, ByVal tba26 As String, ByVal tba27 As String, ByVal tba28 As String, ByVal tba29 As String, ByVal tba30 As String, ByVal tba31 As String, ByVal tba32 As String, ByVal tba33 As String, ByVal tba34 As String, ByVal tba35 As String, ByVal tba36 As String, ByVal tba37 As String, ByVal tba38 As String, ByVal tba39 As String, ByVal tba40 As String, ByVal tba41 As String, ByVal tba42 As String, ByVal tba43 As String, ByVal tba44 As String, ByVal tba45 As String, ByVal tba46 As String, ByVal tba47 As String, ByVal tba48 As String, ByVal tba49 As String, ByVal tba50 As String, ByVal Original_serial As Integer, ByVal Original_jalronor1 As String, ByVal Original_jalronor2 As String, ByVal Original_jalronor3 As String, ByVal Original_jalronor4 As String, ByVal Original_jalronor5 As String, ByVal Original_jalronor6 As String, ByVal Original_jalronor7 As String, ByVal Original_jalronor8 As String, ByVal Original_jalronor9 As String, ByVal Original_jalronor10 As String, ByVal Original_jalronor11 As String, ByVal Original_jalronor12 As String, ByVal Original_jalronor13 As String, ByVal Original_jalronor14 As String, ByVal Original_jalronor15 As String, ByVal Original_jalronor16 As String, ByVal Original_jalronor17 As String, ByVal Original_jalronor18 As String, ByVal Original_jalronor19 As String, ByVal Original_jalronor20 As String, ByVal Original_jalronor21 As String, ByVal Original_jalronor22 As String, ByVal Original_jalronor23 As String, ByVal Original_jalronor24 As String, ByVal Original_jalronor25 As String, ByVal Original_jalronor26 As String, ByVal Original_jalronor27 As String, ByVal Original_jalronor28 As String, ByVal Original_jalronor29 As String, ByVal Original_jalronor30 As String, ByVal Original_jalronor31 As String, ByVal Original_jalronor32 As String, ByVal Original_jalronor33 As String, ByVal Original_jalronor34 As String, ByVal Original_jalronor35 As String, ByVal Original_jalronor36 As String, ByVal Original_jalronor37 As String, ByVal Original_jalronor38 As String, ByVal Original_jalronor39 As String, ByVal Original_jalronor40 As String, ByVal Original_jalronor41 As String, ByVal Original_jalronor42 As String, ByVal Original_jalronor43 As String, ByVal Original_jalronor44 As String, ByVal Original_jalronor45 As String, ByVal Original_jalronor46 As String, ByVal Original_jalronor47 As String, ByVal Original_jalronor48 As String, ByVal Original_jalronor49 As String, ByVal Original_jalronor50 As String, ByVal Original_tba1 As String, ByVal Original_tba2 As String, ByVal Original_tba3 As String, ByVal Original_tba4 As String, ByVal Original_tba5 As String, ByVal Original_tba6 As String, ByVal Original_tba7 As String, ByVal Original_tba8 As String, ByVal Original_tba9 As String, ByVal Original_tba10 As String, ByVal Original_tba11 As String, ByVal Original_tba12 As String, ByVal Original_tba13 As String, ByVal Original_tba14 As String, ByVal Original_tba15 As String, ByVal Original_tba16 As String, ByVal Original_tba17 As String, ByVal Original_tba18 As String, ByVal Original_tba19 As String, ByVal Original_tba20 As String, ByVal Original_tba21 As String, ByVal Original_tba22 As String, ByVal Original_tba23 As String, ByVal Original_tba24 As String, ByVal Original_tba25 As String, ByVal Original_tba26 As String, ByVal Original_tba27 As String, ByVal Original_tba28 As String, ByVal Original_tba29 As String, ByVal Original_tba30 As String, ByVal Original_tba31 As String, ByVal Original_tba32 As String, ByVal Original_tba33 As String, ByVal Original_tba34 As String, ByVal Original_tba35 As String, ByVal Original_tba36 As String, ByVal Original_tba37 As String, ByVal Original_tba38 As String, ByVal Original_tba39 As String, ByVal Original_tba40 As String, ByVal Original_tba41 As String, ByVal Original_tba42 As String, ByVal Original_tba43 As String, ByVal Original_tba44 As String, ByVal Original_tba45 As String, ByVal Original_tba46 As String, ByVal Original_tba47 As String, ByVal Original_tba48 As String, ByVal Original_tba49 As String, ByVal Original_tba50 As String, ByVal serial As Integer) As Integer
            If (jalronor1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(jalronor1,Object)
            End If
            If (jalronor2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(jalronor2,Object)
            End If
            If (jalronor3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(jalronor3,Object)
            End If
            If (jalronor4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(jalronor4,Object)
            End If
            If (jalronor5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(jalronor5,Object)
            End If
            If (jalronor6 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(jalronor6,Object)
            End If
            If (jalronor7 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(jalronor7,Object)
            End If
            If (jalronor8 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(jalronor8,Object)
            End If
            If (jalronor9 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(jalronor9,Object)
            End If
            If (jalronor10 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(jalronor10,Object)
            End If
            If (jalronor11 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(jalronor11,Object)
            End If
            If (jalronor12 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(jalronor12,Object)
            End If
            If (jalronor13 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(jalronor13,Object)
            End If
            If (jalronor14 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(jalronor14,Object)
            End If
            If (jalronor15 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(jalronor15,Object)
            End If
            If (jalronor16 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(jalronor16,Object)
            End If
            If (jalronor17 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(jalronor17,Object)
            End If
            If (jalronor18 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(jalronor18,Object)
            End If
            If (jalronor19 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(jalronor19,Object)
            End If
            If (jalronor20 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(jalronor20,Object)
            End If
            If (jalronor21 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(jalronor21,Object)
            End If
            If (jalronor22 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(jalronor22,Object)
            End If
            If (jalronor23 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(jalronor23,Object)
            End If
            If (jalronor24 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(jalronor24,Object)
            End If
            If (jalronor25 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(jalronor25,Object)
            End If
            If (jalronor26 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(jalronor26,Object)
            End If
            If (jalronor27 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(jalronor27,Object)
            End If
            If (jalronor28 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(jalronor28,Object)
            End If
            If (jalronor29 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(jalronor29,Object)
            End If
            If (jalronor30 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(jalronor30,Object)
            End If
            If (jalronor31 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(jalronor31,Object)
            End If
            If (jalronor32 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(jalronor32,Object)
            End If
            If (jalronor33 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(jalronor33,Object)
            End If
            If (jalronor34 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(jalronor34,Object)
            End If
            If (jalronor35 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(jalronor35,Object)
            End If
            If (jalronor36 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(jalronor36,Object)
            End If
            If (jalronor37 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(jalronor37,Object)
            End If
            If (jalronor38 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(jalronor38,Object)
            End If
            If (jalronor39 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(jalronor39,Object)
            End If
            If (jalronor40 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(jalronor40,Object)
            End If
            If (jalronor41 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(jalronor41,Object)
            End If
            If (jalronor42 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(jalronor42,Object)
            End If
            If (jalronor43 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(jalronor43,Object)
            End If
            If (jalronor44 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(jalronor44,Object)
            End If
            If (jalronor45 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(jalronor45,Object)
            End If
            If (jalronor46 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(jalronor46,Object)
            End If
            If (jalronor47 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(jalronor47,Object)
            End If
            If (jalronor48 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(jalronor48,Object)
            End If
            If (jalronor49 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(jalronor49,Object)
            End If
            If (jalronor50 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(jalronor50,Object)
            End If
            If (tba1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(tba1,Object)
            End If
            If (tba2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(tba2,Object)
            End If
            If (tba3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(tba3,Object)
            End If
            If (tba4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(tba4,Object)
            End If
            If (tba5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(tba5,Object)
            End If
            If (tba6 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(tba6,Object)
            End If
            If (tba7 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(tba7,Object)
            End If
            If (tba8 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(tba8,Object)
            End If
            If (tba9 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(tba9,Object)
            End If
            If (tba10 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(tba10,Object)
            End If
            If (tba11 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(tba11,Object)
            End If
            If (tba12 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(tba12,Object)
            End If
            If (tba13 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(tba13,Object)
            End If
            If (tba14 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(tba14,Object)
            End If
            If (tba15 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(tba15,Object)
            End If
            If (tba16 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(tba16,Object)
            End If
            If (tba17 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(tba17,Object)
            End If
            If (tba18 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(tba18,Object)
            End If
            If (tba19 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(tba19,Object)
            End If
            If (tba20 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(tba20,Object)
            End If
            If (tba21 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(tba21,Object)
            End If
            If (tba22 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(tba22,Object)
            End If
            If (tba23 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(tba23,Object)
            End If
            If (tba24 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(tba24,Object)
            End If
            If (tba25 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(tba25,Object)
            End If
            If (tba26 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(tba26,Object)
            End If
            If (tba27 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(tba27,Object)
            End If
            If (tba28 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(tba28,Object)
            End If
            If (tba29 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(tba29,Object)
            End If
            If (tba30 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(tba30,Object)
            End If
            If (tba31 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(tba31,Object)
            End If
            If (tba32 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(tba32,Object)
            End If
            If (tba33 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(tba33,Object)
            End If
            If (tba34 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(tba34,Object)
            End If
            If (tba35 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(tba35,Object)
            End If
            If (tba36 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(tba36,Object)
            End If
            If (tba37 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(tba37,Object)
            End If
            If (tba38 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(tba38,Object)
            End If
            If (tba39 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(tba39,Object)
            End If
            If (tba40 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(tba40,Object)
            End If
            If (tba41 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(tba41,Object)
            End If
            If (tba42 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(tba42,Object)
            End If
            If (tba43 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(tba43,Object)
            End If
            If (tba44 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(tba44,Object)
            End If
            If (tba45 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(tba45,Object)
            End If
            If (tba46 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(tba46,Object)
            End If
            If (tba47 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(tba47,Object)
            End If
            If (tba48 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(tba48,Object)
            End If
            If (tba49 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(tba49,Object)
            End If
            If (tba50 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(tba50,Object)
            End If
            Me.Adapter.UpdateCommand.Parameters(100).Value = CType(Original_serial,Object)
            If (Original_jalronor1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(Original_jalronor1,Object)
            End If
            If (Original_jalronor2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(Original_jalronor2,Object)
            End If
            If (Original_jalronor3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(Original_jalronor3,Object)
            End If
            If (Original_jalronor4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(Original_jalronor4,Object)
            End If
            If (Original_jalronor5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(Original_jalronor5,Object)
            End If
            If (Original_jalronor6 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(Original_jalronor6,Object)
            End If
            If (Original_jalronor7 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(Original_jalronor7,Object)
            End If
            If (Original_jalronor8 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(Original_jalronor8,Object)
            End If
            If (Original_jalronor9 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(Original_jalronor9,Object)
            End If
            If (Original_jalronor10 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(Original_jalronor10,Object)
            End If
            If (Original_jalronor11 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(Original_jalronor11,Object)
            End If
            If (Original_jalronor12 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(Original_jalronor12,Object)
            End If
            If (Original_jalronor13 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(Original_jalronor13,Object)
            End If
            If (Original_jalronor14 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(Original_jalronor14,Object)
            End If
            If (Original_jalronor15 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Original_jalronor15,Object)
            End If
            If (Original_jalronor16 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(Original_jalronor16,Object)
            End If
            If (Original_jalronor17 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(Original_jalronor17,Object)
            End If
            If (Original_jalronor18 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(Original_jalronor18,Object)
            End If
            If (Original_jalronor19 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(Original_jalronor19,Object)
            End If
            If (Original_jalronor20 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(Original_jalronor20,Object)
            End If
            If (Original_jalronor21 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(Original_jalronor21,Object)
            End If
            If (Original_jalronor22 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(Original_jalronor22,Object)
            End If
            If (Original_jalronor23 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(Original_jalronor23,Object)
            End If
            If (Original_jalronor24 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(Original_jalronor24,Object)
            End If
            If (Original_jalronor25 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(Original_jalronor25,Object)
            End If
            If (Original_jalronor26 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(Original_jalronor26,Object)
            End If
            If (Original_jalronor27 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(Original_jalronor27,Object)
            End If
            If (Original_jalronor28 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(Original_jalronor28,Object)
            End If
            If (Original_jalronor29 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(Original_jalronor29,Object)
            End If
            If (Original_jalronor30 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(Original_jalronor30,Object)
            End If
            If (Original_jalronor31 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(Original_jalronor31,Object)
            End If
            If (Original_jalronor32 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(Original_jalronor32,Object)
            End If
            If (Original_jalronor33 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = CType(Original_jalronor33,Object)
            End If
            If (Original_jalronor34 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = CType(Original_jalronor34,Object)
            End If
            If (Original_jalronor35 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(Original_jalronor35,Object)
            End If
            If (Original_jalronor36 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(172).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(172).Value = CType(Original_jalronor36,Object)
            End If
            If (Original_jalronor37 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(174).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(174).Value = CType(Original_jalronor37,Object)
            End If
            If (Original_jalronor38 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(176).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(176).Value = CType(Original_jalronor38,Object)
            End If
            If (Original_jalronor39 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(178).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(178).Value = CType(Original_jalronor39,Object)
            End If
            If (Original_jalronor40 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(180).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(180).Value = CType(Original_jalronor40,Object)
            End If
            If (Original_jalronor41 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = CType(Original_jalronor41,Object)
            End If
            If (Original_jalronor42 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(184).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(184).Value = CType(Original_jalronor42,Object)
            End If
            If (Original_jalronor43 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(186).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(186).Value = CType(Original_jalronor43,Object)
            End If
            If (Original_jalronor44 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(187).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(188).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(187).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(188).Value = CType(Original_jalronor44,Object)
            End If
            If (Original_jalronor45 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(189).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(190).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(189).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(190).Value = CType(Original_jalronor45,Object)
            End If
            If (Original_jalronor46 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(191).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(192).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(191).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(192).Value = CType(Original_jalronor46,Object)
            End If
            If (Original_jalronor47 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(193).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(194).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(193).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(194).Value = CType(Original_jalronor47,Object)
            End If
            If (Original_jalronor48 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(195).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(196).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(195).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(196).Value = CType(Original_jalronor48,Object)
            End If
            If (Original_jalronor49 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(197).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(198).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(197).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(198).Value = CType(Original_jalronor49,Object)
            End If
            If (Original_jalronor50 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(199).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(200).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(199).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(200).Value = CType(Original_jalronor50,Object)
            End If
            If (Original_tba1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(201).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(202).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(201).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(202).Value = CType(Original_tba1,Object)
            End If
            If (Original_tba2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(203).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(204).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(203).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(204).Value = CType(Original_tba2,Object)
            End If
            If (Original_tba3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(205).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(206).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(205).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(206).Value = CType(Original_tba3,Object)
            End If
            If (Original_tba4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(207).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(208).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(207).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(208).Value = CType(Original_tba4,Object)
            End If
            If (Original_tba5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(209).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(210).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(209).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(210).Value = CType(Original_tba5,Object)
            End If
            If (Original_tba6 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(211).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(212).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(211).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(212).Value = CType(Original_tba6,Object)
            End If
            If (Original_tba7 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(213).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(214).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(213).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(214).Value = CType(Original_tba7,Object)
            End If
            If (Original_tba8 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(215).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(216).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(215).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(216).Value = CType(Original_tba8,Object)
            End If
            If (Original_tba9 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(217).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(218).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(217).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(218).Value = CType(Original_tba9,Object)
            End If
            If (Original_tba10 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(219).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(220).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(219).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(220).Value = CType(Original_tba10,Object)
            End If
            If (Original_tba11 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(221).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(222).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(221).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(222).Value = CType(Original_tba11,Object)
            End If
            If (Original_tba12 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(223).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(224).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(223).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(224).Value = CType(Original_tba12,Object)
            End If
            If (Original_tba13 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(225).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(226).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(225).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(226).Value = CType(Original_tba13,Object)
            End If
            If (Original_tba14 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(227).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(228).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(227).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(228).Value = CType(Original_tba14,Object)
            End If
            If (Original_tba15 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(229).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(230).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(229).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(230).Value = CType(Original_tba15,Object)
            End If
            If (Original_tba16 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(231).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(232).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(231).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(232).Value = CType(Original_tba16,Object)
            End If
            If (Original_tba17 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(233).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(234).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(233).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(234).Value = CType(Original_tba17,Object)
            End If
            If (Original_tba18 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(235).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(236).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(235).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(236).Value = CType(Original_tba18,Object)
            End If
            If (Original_tba19 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(237).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(238).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(237).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(238).Value = CType(Original_tba19,Object)
            End If
            If (Original_tba20 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(239).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(240).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(239).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(240).Value = CType(Original_tba20,Object)
            End If
            If (Original_tba21 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(241).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(242).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(241).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(242).Value = CType(Original_tba21,Object)
            End If
            If (Original_tba22 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(243).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(244).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(243).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(244).Value = CType(Original_tba22,Object)
            End If
            If (Original_tba23 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(245).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(246).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(245).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(246).Value = CType(Original_tba23,Object)
            End If
            If (Original_tba24 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(247).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(248).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(247).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(248).Value = CType(Original_tba24,Object)
            End If
            If (Original_tba25 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(249).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(250).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(249).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(250).Value = CType(Original_tba25,Object)
            End If
            If (Original_tba26 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(251).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(252).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(251).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(252).Value = CType(Original_tba26,Object)
            End If
            If (Original_tba27 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(253).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(254).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(253).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(254).Value = CType(Original_tba27,Object)
            End If
            If (Original_tba28 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(255).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(256).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(255).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(256).Value = CType(Original_tba28,Object)
            End If
            If (Original_tba29 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(257).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(258).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(257).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(258).Value = CType(Original_tba29,Object)
            End If
            If (Original_tba30 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(259).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(260).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(259).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(260).Value = CType(Original_tba30,Object)
            End If
            If (Original_tba31 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(261).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(262).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(261).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(262).Value = CType(Original_tba31,Object)
            End If
            If (Original_tba32 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(263).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(264).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(263).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(264).Value = CType(Original_tba32,Object)
            End If
            If (Original_tba33 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(265).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(266).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(265).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(266).Value = CType(Original_tba33,Object)
            End If
            If (Original_tba34 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(267).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(268).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(267).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(268).Value = CType(Original_tba34,Object)
            End If
            If (Original_tba35 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(269).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(270).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(269).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(270).Value = CType(Original_tba35,Object)
            End If
            If (Original_tba36 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(271).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(272).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(271).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(272).Value = CType(Original_tba36,Object)
            End If
            If (Original_tba37 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(273).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(274).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(273).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(274).Value = CType(Original_tba37,Object)
            End If
            If (Original_tba38 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(275).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(276).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(275).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(276).Value = CType(Original_tba38,Object)
            End If
            If (Original_tba39 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(277).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(278).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(277).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(278).Value = CType(Original_tba39,Object)
            End If
            If (Original_tba40 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(279).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(280).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(279).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(280).Value = CType(Original_tba40,Object)
            End If
            If (Original_tba41 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(281).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(282).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(281).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(282).Value = CType(Original_tba41,Object)
            End If
            If (Original_tba42 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(283).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(284).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(283).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(284).Value = CType(Original_tba42,Object)
            End If
            If (Original_tba43 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(285).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(286).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(285).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(286).Value = CType(Original_tba43,Object)
            End If
            If (Original_tba44 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(287).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(288).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(287).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(288).Value = CType(Original_tba44,Object)
            End If
            If (Original_tba45 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(289).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(290).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(289).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(290).Value = CType(Original_tba45,Object)
            End If
            If (Original_tba46 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(291).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(292).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(291).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(292).Value = CType(Original_tba46,Object)
            End If
            If (Original_tba47 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(293).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(294).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(293).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(294).Value = CType(Original_tba47,Object)
            End If
            If (Original_tba48 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(295).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(296).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(295).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(296).Value = CType(Original_tba48,Object)
            End If
            If (Original_tba49 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(297).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(298).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(297).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(298).Value = CType(Original_tba49,Object)
            End If
            If (Original_tba50 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(299).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(300).Value = CType(System.DBNull.Value,Object)
            Else
                Me.Adapter.UpdateCommand.Parameters(299).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(300).Value = CType(Original_tba50,Object)
            End If
            Me.Adapter.UpdateCommand.Parameters(301).Value = CType(serial,Object)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
