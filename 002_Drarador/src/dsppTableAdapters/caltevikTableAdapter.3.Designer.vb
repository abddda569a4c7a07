Namespace dsppTableAdapters
    
    Partial Public Class caltevikTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal hamza1 As String, ByVal hamza2 As String, ByVal hamza3 As String, ByVal hamza4 As String, ByVal hamza5 As String, ByVal hamza6 As String, ByVal hamza7 As String, ByVal hamza8 As String, ByVal hamza9 As String, ByVal hamza10 As String, ByVal hamza11 As String, ByVal hamza12 As String, ByVal hamza13 As String, ByVal hamza14 As String, ByVal hamza15 As String, ByVal hamza16 As String, ByVal hamza17 As String, ByVal hamza18 As String, ByVal hamza19 As String, ByVal hamza20 As String, ByVal hamza21 As String, ByVal hamza22 As String, ByVal hamza23 As String, ByVal hamza24 As String, ByVal hamza25 As String, ByVal hamza26 As String, ByVal hamza27 As String, ByVal hamza28 As String, ByVal hamza29 As String, ByVal hamza30 As String, ByVal hamza31 As String, ByVal hamza32 As String, ByVal hamza33 As String, ByVal hamza34 As String, ByVal hamza35 As String, ByVal hamza36 As String, ByVal hamza37 As String, ByVal hamza38 As String, ByVal hamza39 As String, ByVal hamza40 As String, ByVal hamza41 As String, ByVal hamza42 As String, ByVal hamza43 As String, ByVal hamza44 As String, ByVal hamza45 As String, ByVal hamza46 As String, ByVal hamza47 As String, ByVal hamza48 As String, ByVal hamza49 As String, ByVal hamza50 As String, ByVal tba1 As String, ByVal tba2 As String, ByVal tba3 As String, ByVal tba4 As String, ByVal tba5 As String, ByVal tba6 As String, ByVal tba7 As String, ByVal tba8 As String, ByVal tba9 As String, ByVal tba10 As String, ByVal tba11 As String, ByVal tba12 As String, ByVal tba13 As String, ByVal tba14 As String, ByVal tba15 As String, ByVal tba16 As String, ByVal tba17 As String, ByVal tba18 As String, ByVal tba19 As String, ByVal tba20 As String, ByVal tba21 As String, ByVal tba22 As String, ByVal tba23 As String, ByVal tba24 As String, ByVal tba25 As String, ByVal tba26 As String, ByVal tba27 As String, ByVal tba28 As String, ByVal tba29 As String, ByVal tba30 As String, ByVal tba31 As String, ByVal tba32 As String, ByVal tba33 As String, ByVal tba34 As String, ByVal tba35 As String, ByVal tba36 As String, ByVal tba37 As String, ByVal tba38 As String, ByVal tba39 As String, ByVal tba40 As String, ByVal tba41 As String, ByVal tba42 As String, ByVal tba43 As String, ByVal tba44 As String, ByVal tba45 As String, ByVal tba46 As String, ByVal tba47 As String, ByVal tba48 As String, ByVal tba49 As String, ByVal tba50 As String, ByVal tba51 As String, ByVal tba52 As String, ByVal tba53 As String, ByVal tba54 As String, ByVal tba55 As String, ByVal tba56 As String, ByVal tba57 As String, ByVal tba58 As String, ByVal tba59 As String, ByVal tba60 As String, ByVal tba61 As String, ByVal tba62 As String, ByVal tba63 As String, ByVal tba64 As String, ByVal tba65 As String, ByVal tba66 As String, ByVal tba67 As String, ByVal tba68 As String, ByVal tba69 As String, ByVal tba70 As String, ByVal tba71 As String, ByVal tba72 As String, ByVal tba73 As String, ByVal tba74 As String, ByVal tba75 As String, ByVal tba76 As String, ByVal tba77 As String, ByVal tba78 As String, ByVal tba79 As String, ByVal tba80 As String, ByVal tba81 As String, ByVal tba82 As String, ByVal tba83 As String, ByVal tba84 As String, ByVal tba85 As String, ByVal tba86 As String, ByVal tba87 As String, ByVal tba88 As String, ByVal tba89 As String, ByVal tba90 As String, ByVal tba91 As String, ByVal tba92 As String, ByVal tba93 As String, ByVal tba94 As String, ByVal tba95 As String, ByVal tba96 As String, ByVal tba97 As String, ByVal tba98 As String, ByVal tba99 As String, ByVal tba100 As String, ByVal Original_serial As Integer, ByVal Original_hamza1 As String, ByVal Original_hamza2 As String, ByVal Original_hamza3 As String, ByVal Original_hamza4 As String, ByVal Original_hamza5 As String, ByVal Original_hamza6 As String, ByVal Original_hamza7 As String, ByVal Original_hamza8 As String, ByVal Original_hamza9 As String, ByVal Original_hamza10 As String, ByVal Original_hamza11 As String, ByVal Original_hamza12 As String, ByVal Original_hamza13 As String, ByVal Original_hamza14 As String, ByVal Original_hamza15 As String, ByVal Original_hamza16 As String, ByVal Original_hamza17 As String, ByVal Original_hamza18 As String, ByVal Original_hamza19 As String, ByVal Original_hamza20 As String, ByVal Original_hamza21 As String, ByVal Original_hamza22 As String, ByVal Original_hamza23 As String, ByVal Original_hamza24 As String, ByVal Original_hamza25 As String, ByVal Original_hamza26 As String, ByVal Original_hamza27 As String, ByVal Original_hamza28 As String, ByVal Original_hamza29 As String, ByVal Original_hamza30 As String, ByVal Original_hamza31 As String, ByVal Original_hamza32 As String, ByVal Original_hamza33 As String, ByVal Original_hamza34 As String, ByVal Original_hamza35 As String, ByVal Original_hamza36 As String, ByVal Original_hamza37 As String, ByVal Original_hamza38 As String, ByVal Original_hamza39 As String, ByVal Original_hamza40 As String, ByVal Original_hamza41 As String, ByVal Original_hamza42 As String, ByVal Original_hamza43 As String, ByVal Original_hamza44 As String, ByVal Original_hamza45 As String, ByVal Original_hamza46 As String, ByVal Original_hamza47 As String, ByVal Original_hamza48 As String, ByVal Original_hamza49 As String, ByVal Original_hamza50 As String, ByVal Original_tba1 As String, ByVal Original_tba2 As String, ByVal Original_tba3 As String, ByVal Original_tba4 As String, ByVal Original_tba5 As String, ByVal Original_tba6 As String, ByVal Original_tba7 As String, ByVal Original_tba8 As String, ByVal Original_tba9 As String, ByVal Original_tba10 As String, ByVal Original_tba11 As String, ByVal Original_tba12 As String, ByVal Original_tba13 As String, ByVal Original_tba14 As String, ByVal Original_tba15 As String, ByVal Original_tba16 As String, ByVal Original_tba17 As String, ByVal Original_tba18 As String, ByVal Original_tba19 As String, ByVal Original_tba20 As String, ByVal Original_tba21 As String, ByVal Original_tba22 As String, ByVal Original_tba23 As String, ByVal Original_tba24 As String, ByVal Original_tba25 As String, ByVal Original_tba26 As String, ByVal Original_tba27 As String, ByVal Original_tba28 As String, ByVal Original_tba29 As String, ByVal Original_tba30 As String, ByVal Original_tba31 As String, ByVal Original_tba32 As String, ByVal Original_tba33 As String, ByVal Original_tba34 As String, ByVal Original_tba35 As String, ByVal Original_tba36 As String, ByVal Original_tba37 As String, ByVal Original_tba38 As String, ByVal Original_tba39 As String, ByVal Original_tba40 As String, ByVal Original_tba41 As String, ByVal Original_tba42 As String, ByVal Original_tba43 As String, ByVal Original_tba44 As String, ByVal Original_tba45 As String, ByVal Original_tba46 As String, ByVal Original_tba47 As String, ByVal Original_tba48 As String, ByVal Original_tba49 As String, ByVal Original_tba50 As String, ByVal Original_tba51 As String, ByVal Original_tba52 As String, ByVal Original_tba53 As String, ByVal Original_tba54 As String, ByVal Original_tba55 As String, ByVal Original_tba56 As String, ByVal Original_tba57 As String, ByVal Original_tba58 As String, ByVal Original_tba59 As String, ByVal Original_tba60 As String, ByVal Original_tba61 As String, ByVal Original_tba62 As String, ByVal Original_tba63 As String, ByVal Original_tba64 As String, ByVal Original_tba65 As String, ByVal Original_tba66 As String, ByVal Original_tba67 As String, ByVal Original_tba68 As String, ByVal Original_tba69 As String, ByVal Original_tba70 As String, ByVal Original_tba71 As String, ByVal Original_tba72 As String, ByVal Original_tba73 As String, ByVal Original_tba74 As String, ByVal Original_tba75 As String, ByVal Original_tba76 As String, ByVal Original_tba77 As String, ByVal Original_tba78 As String, ByVal Original_tba79 As String, ByVal Original_tba80 As String, ByVal Original_tba81 As String, ByVal Original_tba82 As String, ByVal Original_tba83 As String, ByVal Original_tba84 As String, ByVal Original_tba85 As String, ByVal Original_tba86 As String, ByVal Original_tba87 As String, ByVal Original_tba88 As String, ByVal Original_tba89 As String, ByVal Original_tba90 As String, ByVal Original_tba91 As String, ByVal Original_tba92 As String, ByVal Original_tba93 As String, ByVal Original_tba94 As String, ByVal Original_tba95 As String, ByVal Original_tba96 As String, ByVal Original_tba97 As String, ByVal Original_tba98 As String, ByVal Original_tba99 As String, ByVal Original_tba100 As String, ByVal serial As Integer) As Integer
            If (hamza1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(hamza1,String)
            End If
            If (hamza2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(hamza2,String)
            End If
            If (hamza3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(hamza3,String)
            End If
            If (hamza4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(hamza4,String)
            End If
            If (hamza5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(hamza5,String)
            End If
            If (hamza6 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(hamza6,String)
            End If
            If (hamza7 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(hamza7,String)
            End If
            If (hamza8 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(hamza8,String)
            End If
            If (hamza9 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(hamza9,String)
            End If
            If (hamza10 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(hamza10,String)
            End If
            If (hamza11 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(hamza11,String)
            End If
            If (hamza12 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(hamza12,String)
            End If
            If (hamza13 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(hamza13,String)
            End If
            If (hamza14 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(hamza14,String)
            End If
            If (hamza15 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(hamza15,String)
            End If
            If (hamza16 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(hamza16,String)
            End If
            If (hamza17 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(hamza17,String)
            End If
            If (hamza18 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(hamza18,String)
            End If
            If (hamza19 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(hamza19,String)
            End If
            If (hamza20 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(hamza20,String)
            End If
            If (hamza21 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(hamza21,String)
            End If
            If (hamza22 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(hamza22,String)
            End If
            If (hamza23 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(hamza23,String)
            End If
            If (hamza24 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(hamza24,String)
            End If
            If (hamza25 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(hamza25,String)
            End If
            If (hamza26 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(hamza26,String)
            End If
            If (hamza27 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(hamza27,String)
            End If
            If (hamza28 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(hamza28,String)
            End If
            If (hamza29 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(hamza29,String)
            End If
            If (hamza30 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(hamza30,String)
            End If
            If (hamza31 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(hamza31,String)
            End If
            If (hamza32 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(hamza32,String)
            End If
            If (hamza33 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(hamza33,String)
            End If
            If (hamza34 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(hamza34,String)
            End If
            If (hamza35 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(hamza35,String)
            End If
            If (hamza36 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(hamza36,String)
            End If
            If (hamza37 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(hamza37,String)
            End If
            If (hamza38 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(hamza38,String)
            End If
            If (hamza39 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(hamza39,String)
            End If
            If (hamza40 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(hamza40,String)
            End If
            If (hamza41 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(hamza41,String)
            End If
            If (hamza42 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(hamza42,String)
            End If
            If (hamza43 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(hamza43,String)
            End If
            If (hamza44 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(hamza44,String)
            End If
            If (hamza45 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(hamza45,String)
            End If
            If (hamza46 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(hamza46,String)
            End If
            If (hamza47 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(hamza47,String)
            End If
            If (hamza48 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(hamza48,String)
            End If
            If (hamza49 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(hamza49,String)
            End If
            If (hamza50 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(hamza50,String)
            End If
            If (tba1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(tba1,String)
            End If
            If (tba2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(tba2,String)
            End If
            If (tba3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(tba3,String)
            End If
            If (tba4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(tba4,String)
            End If
            If (tba5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(tba5,String)
            End If
            If (tba6 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(tba6,String)
            End If
            If (tba7 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(tba7,String)
            End If
            If (tba8 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(tba8,String)
            End If
            If (tba9 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(tba9,String)
            End If
            If (tba10 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(tba10,String)
            End If
            If (tba11 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(tba11,String)
            End If
            If (tba12 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(tba12,String)
            End If
            If (tba13 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(tba13,String)
            End If
            If (tba14 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(tba14,String)
            End If
            If (tba15 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(tba15,String)
            End If
            If (tba16 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(tba16,String)
            End If
            If (tba17 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(tba17,String)
            End If
            If (tba18 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(tba18,String)
            End If
            If (tba19 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(tba19,String)
            End If
            If (tba20 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(tba20,String)
            End If
            If (tba21 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(tba21,String)
            End If
            If (tba22 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(tba22,String)
            End If
            If (tba23 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(tba23,String)
            End If
            If (tba24 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(tba24,String)
            End If
            If (tba25 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(tba25,String)
            End If
            If (tba26 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(tba26,String)
            End If
            If (tba27 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(tba27,String)
            End If
            If (tba28 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(tba28,String)
            End If
            If (tba29 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(tba29,String)
            End If
            If (tba30 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(tba30,String)
            End If
            If (tba31 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(tba31,String)
            End If
            If (tba32 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(tba32,String)
            End If
            If (tba33 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(tba33,String)
            End If
            If (tba34 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(tba34,String)
            End If
            If (tba35 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(tba35,String)
            End If
            If (tba36 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(tba36,String)
            End If
            If (tba37 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(tba37,String)
            End If
            If (tba38 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(tba38,String)
            End If
            If (tba39 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(tba39,String)
            End If
            If (tba40 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(tba40,String)
            End If
            If (tba41 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(90).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(tba41,String)
            End If
            If (tba42 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(91).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(tba42,String)
            End If
            If (tba43 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(92).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(tba43,String)
            End If
            If (tba44 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(93).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(tba44,String)
            End If
            If (tba45 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(94).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(tba45,String)
            End If
            If (tba46 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(95).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(tba46,String)
            End If
            If (tba47 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(96).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(tba47,String)
            End If
            If (tba48 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(tba48,String)
            End If
            If (tba49 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(98).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(tba49,String)
            End If
            If (tba50 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(99).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(tba50,String)
            End If
            If (tba51 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(100).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(tba51,String)
            End If
            If (tba52 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(tba52,String)
            End If
            If (tba53 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(102).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(tba53,String)
            End If
            If (tba54 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(103).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(tba54,String)
            End If
            If (tba55 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(104).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(tba55,String)
            End If
            If (tba56 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(tba56,String)
            End If
            If (tba57 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(106).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(tba57,String)
            End If
            If (tba58 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(107).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(tba58,String)
            End If
            If (tba59 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(108).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(tba59,String)
            End If
            If (tba60 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(109).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(tba60,String)
            End If
            If (tba61 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(110).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(tba61,String)
            End If
            If (tba62 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(111).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(tba62,String)
            End If
            If (tba63 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(112).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(tba63,String)
            End If
            If (tba64 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(113).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(tba64,String)
            End If
            If (tba65 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(114).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(tba65,String)
            End If
            If (tba66 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(115).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(tba66,String)
            End If
            If (tba67 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(116).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(tba67,String)
            End If
            If (tba68 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(117).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(tba68,String)
            End If
            If (tba69 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(118).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(tba69,String)
            End If
            If (tba70 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(119).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(tba70,String)
            End If
            If (tba71 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(120).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(tba71,String)
            End If
            If (tba72 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(121).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(tba72,String)
            End If
            If (tba73 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(122).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(tba73,String)
            End If
            If (tba74 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(123).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(tba74,String)
            End If
            If (tba75 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(124).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(tba75,String)
            End If
            If (tba76 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(125).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(tba76,String)
            End If
            If (tba77 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(126).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(tba77,String)
            End If
            If (tba78 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(127).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(tba78,String)
            End If
            If (tba79 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(128).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(tba79,String)
            End If
            If (tba80 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(129).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(tba80,String)
            End If
            If (tba81 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(130).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(tba81,String)
            End If
            If (tba82 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(131).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(tba82,String)
            End If
            If (tba83 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(132).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(tba83,String)
            End If
            If (tba84 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(133).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(tba84,String)
            End If
            If (tba85 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(134).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(tba85,String)
            End If
            If (tba86 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(135).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(tba86,String)
            End If
            If (tba87 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(136).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(tba87,String)
            End If
            If (tba88 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(137).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(tba88,String)
            End If
            If (tba89 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(138).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(tba89,String)
            End If
            If (tba90 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(139).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(tba90,String)
            End If
            If (tba91 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(140).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(tba91,String)
            End If
            If (tba92 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(141).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(tba92,String)
            End If
            If (tba93 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(142).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(tba93,String)
            End If
            If (tba94 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(143).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(tba94,String)
            End If
            If (tba95 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(144).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(tba95,String)
            End If
            If (tba96 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(145).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(tba96,String)
            End If
            If (tba97 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(146).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(tba97,String)
            End If
            If (tba98 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(147).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(tba98,String)
            End If
            If (tba99 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(148).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(tba99,String)
            End If
            If (tba100 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(149).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(tba100,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(150).Value = CType(Original_serial,Integer)
            If (Original_hamza1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(Original_hamza1,String)
            End If
            If (Original_hamza2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(Original_hamza2,String)
            End If
            If (Original_hamza3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(Original_hamza3,String)
            End If
            If (Original_hamza4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(Original_hamza4,String)
            End If
            If (Original_hamza5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(Original_hamza5,String)
            End If
            If (Original_hamza6 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(Original_hamza6,String)
            End If
            If (Original_hamza7 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(Original_hamza7,String)
            End If
            If (Original_hamza8 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = CType(Original_hamza8,String)
            End If
            If (Original_hamza9 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = CType(Original_hamza9,String)
            End If
            If (Original_hamza10 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(Original_hamza10,String)
            End If
            If (Original_hamza11 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(172).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(172).Value = CType(Original_hamza11,String)
            End If
            If (Original_hamza12 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(174).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(174).Value = CType(Original_hamza12,String)
            End If
            If (Original_hamza13 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(176).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(176).Value = CType(Original_hamza13,String)
            End If
            If (Original_hamza14 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(178).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(178).Value = CType(Original_hamza14,String)
            End If
            If (Original_hamza15 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(180).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(180).Value = CType(Original_hamza15,String)
            End If
            If (Original_hamza16 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = CType(Original_hamza16,String)
            End If
            If (Original_hamza17 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(184).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(184).Value = CType(Original_hamza17,String)
            End If
            If (Original_hamza18 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(186).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(186).Value = CType(Original_hamza18,String)
            End If
            If (Original_hamza19 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(187).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(188).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(187).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(188).Value = CType(Original_hamza19,String)
            End If
            If (Original_hamza20 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(189).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(190).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(189).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(190).Value = CType(Original_hamza20,String)
            End If
            If (Original_hamza21 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(191).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(192).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(191).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(192).Value = CType(Original_hamza21,String)
            End If
            If (Original_hamza22 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(193).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(194).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(193).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(194).Value = CType(Original_hamza22,String)
            End If
            If (Original_hamza23 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(195).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(196).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(195).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(196).Value = CType(Original_hamza23,String)
            End If
            If (Original_hamza24 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(197).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(198).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(197).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(198).Value = CType(Original_hamza24,String)
            End If
            If (Original_hamza25 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(199).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(200).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(199).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(200).Value = CType(Original_hamza25,String)
            End If
            If (Original_hamza26 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(201).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(202).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(201).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(202).Value = CType(Original_hamza26,String)
            End If
            If (Original_hamza27 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(203).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(204).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(203).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(204).Value = CType(Original_hamza27,String)
            End If
            If (Original_hamza28 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(205).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(206).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(205).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(206).Value = CType(Original_hamza28,String)
            End If
            If (Original_hamza29 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(207).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(208).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(207).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(208).Value = CType(Original_hamza29,String)
            End If
            If (Original_hamza30 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(209).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(210).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(209).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(210).Value = CType(Original_hamza30,String)
            End If
            If (Original_hamza31 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(211).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(212).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(211).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(212).Value = CType(Original_hamza31,String)
            End If
            If (Original_hamza32 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(213).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(214).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(213).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(214).Value = CType(Original_hamza32,String)
            End If
            If (Original_hamza33 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(215).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(216).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(215).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(216).Value = CType(Original_hamza33,String)
            End If
            If (Original_hamza34 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(217).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(218).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(217).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(218).Value = CType(Original_hamza34,String)
            End If
            If (Original_hamza35 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(219).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(220).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(219).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(220).Value = CType(Original_hamza35,String)
            End If
            If (Original_hamza36 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(221).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(222).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(221).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(222).Value = CType(Original_hamza36,String)
            End If
            If (Original_hamza37 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(223).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(224).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(223).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(224).Value = CType(Original_hamza37,String)
            End If
            If (Original_hamza38 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(225).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(226).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(225).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(226).Value = CType(Original_hamza38,String)
            End If
            If (Original_hamza39 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(227).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(228).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(227).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(228).Value = CType(Original_hamza39,String)
            End If
            If (Original_hamza40 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(229).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(230).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(229).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(230).Value = CType(Original_hamza40,String)
            End If
            If (Original_hamza41 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(231).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(232).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(231).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(232).Value = CType(Original_hamza41,String)
            End If
            If (Original_hamza42 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(233).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(234).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(233).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(234).Value = CType(Original_hamza42,String)
            End If
            If (Original_hamza43 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(235).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(236).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(235).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(236).Value = CType(Original_hamza43,String)
            End If
            If (Original_hamza44 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(237).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(238).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(237).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(238).Value = CType(Original_hamza44,String)
            End If
            If (Original_hamza45 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(239).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(240).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(239).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(240).Value = CType(Original_hamza45,String)
            End If
            If (Original_hamza46 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(241).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(242).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(241).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(242).Value = CType(Original_hamza46,String)
            End If
            If (Original_hamza47 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(243).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(244).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(243).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(244).Value = CType(Original_hamza47,String)
            End If
            If (Original_hamza48 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(245).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(246).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(245).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(246).Value = CType(Original_hamza48,String)
            End If
            If (Original_hamza49 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(247).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(248).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(247).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(248).Value = CType(Original_hamza49,String)
            End If
            If (Original_hamza50 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(249).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(250).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(249).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(250).Value = CType(Original_hamza50,String)
            End If
            If (Original_tba1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(251).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(252).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(251).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(252).Value = CType(Original_tba1,String)
            End If
            If (Original_tba2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(253).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(254).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(253).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(254).Value = CType(Original_tba2,String)
            End If
            If (Original_tba3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(255).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(256).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(255).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(256).Value = CType(Original_tba3,String)
            End If
            If (Original_tba4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(257).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(258).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(257).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(258).Value = CType(Original_tba4,String)
            End If
            If (Original_tba5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(259).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(260).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(259).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(260).Value = CType(Original_tba5,String)
            End If
            If (Original_tba6 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(261).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(262).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(261).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(262).Value = CType(Original_tba6,String)
            End If
            If (Original_tba7 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(263).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(264).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(263).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(264).Value = CType(Original_tba7,String)
            End If
            If (Original_tba8 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(265).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(266).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(265).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(266).Value = CType(Original_tba8,String)
            End If
            If (Original_tba9 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(267).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(268).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(267).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(268).Value = CType(Original_tba9,String)
            End If
            If (Original_tba10 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(269).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(270).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(269).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(270).Value = CType(Original_tba10,String)
            End If
            If (Original_tba11 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(271).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(272).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(271).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(272).Value = CType(Original_tba11,String)
            End If
            If (Original_tba12 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(273).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(274).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(273).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(274).Value = CType(Original_tba12,String)
            End If
            If (Original_tba13 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(275).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(276).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(275).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(276).Value = CType(Original_tba13,String)
            End If
            If (Original_tba14 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(277).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(278).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(277).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(278).Value = CType(Original_tba14,String)
            End If
            If (Original_tba15 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(279).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(280).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(279).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(280).Value = CType(Original_tba15,String)
            End If
            If (Original_tba16 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(281).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(282).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(281).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(282).Value = CType(Original_tba16,String)
            End If
            If (Original_tba17 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(283).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(284).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(283).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(284).Value = CType(Original_tba17,String)
            End If
            If (Original_tba18 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(285).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(286).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(285).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(286).Value = CType(Original_tba18,String)
            End If
            If (Original_tba19 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(287).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(288).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(287).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(288).Value = CType(Original_tba19,String)
            End If
            If (Original_tba20 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(289).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(290).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(289).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(290).Value = CType(Original_tba20,String)
            End If
            If (Original_tba21 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(291).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(292).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(291).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(292).Value = CType(Original_tba21,String)
            End If
            If (Original_tba22 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(293).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(294).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(293).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(294).Value = CType(Original_tba22,String)
            End If
            If (Original_tba23 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(295).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(296).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(295).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(296).Value = CType(Original_tba23,String)
            End If
            If (Original_tba24 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(297).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(298).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(297).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(298).Value = CType(Original_tba24,String)
            End If
            If (Original_tba25 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(299).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(300).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(299).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(300).Value = CType(Original_tba25,String)
            End If
            If (Original_tba26 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(301).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(302).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(301).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(302).Value = CType(Original_tba26,String)
            End If
            If (Original_tba27 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(303).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(304).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(303).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(304).Value = CType(Original_tba27,String)
            End If
            If (Original_tba28 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(305).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(306).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(305).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(306).Value = CType(Original_tba28,String)
            End If
            If (Original_tba29 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(307).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(308).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(307).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(308).Value = CType(Original_tba29,String)
            End If
            If (Original_tba30 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(309).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(310).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(309).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(310).Value = CType(Original_tba30,String)
            End If
            If (Original_tba31 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(311).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(312).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(311).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(312).Value = CType(Original_tba31,String)
            End If
            If (Original_tba32 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(313).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(314).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(313).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(314).Value = CType(Original_tba32,String)
            End If
            If (Original_tba33 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(315).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(316).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(315).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(316).Value = CType(Original_tba33,String)
            End If
            If (Original_tba34 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(317).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(318).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(317).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(318).Value = CType(Original_tba34,String)
            End If
            If (Original_tba35 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(319).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(320).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(319).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(320).Value = CType(Original_tba35,String)
            End If
            If (Original_tba36 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(321).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(322).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(321).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(322).Value = CType(Original_tba36,String)
            End If
            If (Original_tba37 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(323).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(324).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(323).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(324).Value = CType(Original_tba37,String)
            End If
            If (Original_tba38 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(325).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(326).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(325).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(326).Value = CType(Original_tba38,String)
            End If
            If (Original_tba39 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(327).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(328).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(327).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(328).Value = CType(Original_tba39,String)
            End If
            If (Original_tba40 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(329).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(330).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(329).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(330).Value = CType(Original_tba40,String)
            End If
            If (Original_tba41 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(331).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(332).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(331).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(332).Value = CType(Original_tba41,String)
            End If
            If (Original_tba42 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(333).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(334).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(333).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(334).Value = CType(Original_tba42,String)
            End If
            If (Original_tba43 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(335).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(336).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(335).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(336).Value = CType(Original_tba43,String)
            End If
            If (Original_tba44 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(337).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(338).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(337).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(338).Value = CType(Original_tba44,String)
            End If
            If (Original_tba45 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(339).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(340).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(339).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(340).Value = CType(Original_tba45,String)
            End If
            If (Original_tba46 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(341).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(342).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(341).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(342).Value = CType(Original_tba46,String)
            End If
            If (Original_tba47 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(343).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(344).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(343).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(344).Value = CType(Original_tba47,String)
            End If
            If (Original_tba48 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(345).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(346).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(345).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(346).Value = CType(Original_tba48,String)
            End If
            If (Original_tba49 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(347).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(348).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(347).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(348).Value = CType(Original_tba49,String)
            End If
            If (Original_tba50 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(349).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(350).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(349).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(350).Value = CType(Original_tba50,String)
            End If
            If (Original_tba51 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(351).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(352).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(351).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(352).Value = CType(Original_tba51,String)
            End If
            If (Original_tba52 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(353).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(354).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(353).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(354).Value = CType(Original_tba52,String)
            End If
            If (Original_tba53 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(355).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(356).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(355).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(356).Value = CType(Original_tba53,String)
            End If
            If (Original_tba54 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(357).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(358).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(357).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(358).Value = CType(Original_tba54,String)
            End If
            If (Original_tba55 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(359).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(360).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(359).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(360).Value = CType(Original_tba55,String)
            End If
            If (Original_tba56 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(361).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(362).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(361).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(362).Value = CType(Original_tba56,String)
            End If
            If (Original_tba57 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(363).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(364).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(363).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(364).Value = CType(Original_tba57,String)
            End If
            If (Original_tba58 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(365).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(366).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(365).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(366).Value = CType(Original_tba58,String)
            End If
            If (Original_tba59 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(367).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(368).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(367).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(368).Value = CType(Original_tba59,String)
            End If
            If (Original_tba60 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(369).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(370).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(369).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(370).Value = CType(Original_tba60,String)
            End If
            If (Original_tba61 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(371).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(372).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(371).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(372).Value = CType(Original_tba61,String)
            End If
            If (Original_tba62 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(373).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(374).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(373).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(374).Value = CType(Original_tba62,String)
            End If
            If (Original_tba63 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(375).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(376).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(375).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(376).Value = CType(Original_tba63,String)
            End If
            If (Original_tba64 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(377).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(378).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(377).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(378).Value = CType(Original_tba64,String)
            End If
            If (Original_tba65 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(379).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(380).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(379).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(380).Value = CType(Original_tba65,String)
            End If
            If (Original_tba66 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(381).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(382).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(381).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(382).Value = CType(Original_tba66,String)
            End If
            If (Original_tba67 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(383).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(384).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(383).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(384).Value = CType(Original_tba67,String)
            End If
            If (Original_tba68 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(385).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(386).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(385).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(386).Value = CType(Original_tba68,String)
            End If
            If (Original_tba69 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(387).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(388).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(387).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(388).Value = CType(Original_tba69,String)
            End If
            If (Original_tba70 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(389).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(390).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(389).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(390).Value = CType(Original_tba70,String)
            End If
            If (Original_tba71 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(391).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(392).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(391).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(392).Value = CType(Original_tba71,String)
            End If
            If (Original_tba72 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(393).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(394).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(393).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(394).Value = CType(Original_tba72,String)
            End If
            If (Original_tba73 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(395).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(396).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(395).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(396).Value = CType(Original_tba73,String)
            End If
            If (Original_tba74 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(397).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(398).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(397).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(398).Value = CType(Original_tba74,String)
            End If
            If (Original_tba75 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(399).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(400).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(399).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(400).Value = CType(Original_tba75,String)
            End If
            If (Original_tba76 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(401).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(402).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(401).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(402).Value = CType(Original_tba76,String)
            End If
            If (Original_tba77 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(403).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(404).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(403).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(404).Value = CType(Original_tba77,String)
            End If
            If (Original_tba78 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(405).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(406).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(405).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(406).Value = CType(Original_tba78,String)
            End If
            If (Original_tba79 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(407).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(408).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(407).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(408).Value = CType(Original_tba79,String)
            End If
            If (Original_tba80 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(409).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(410).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(409).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(410).Value = CType(Original_tba80,String)
            End If
            If (Original_tba81 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(411).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(412).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(411).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(412).Value = CType(Original_tba81,String)
            End If
            If (Original_tba82 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(413).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(414).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(413).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(414).Value = CType(Original_tba82,String)
            End If
            If (Original_tba83 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(415).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(416).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(415).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(416).Value = CType(Original_tba83,String)
            End If
            If (Original_tba84 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(417).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(418).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(417).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(418).Value = CType(Original_tba84,String)
            End If
            If (Original_tba85 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(419).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(420).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(419).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(420).Value = CType(Original_tba85,String)
            End If
            If (Original_tba86 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(421).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(422).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(421).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(422).Value = CType(Original_tba86,String)
            End If
            If (Original_tba87 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(423).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(424).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(423).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(424).Value = CType(Original_tba87,String)
            End If
            If (Original_tba88 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(425).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(426).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(425).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(426).Value = CType(Original_tba88,String)
            End If
            If (Original_tba89 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(427).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(428).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(427).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(428).Value = CType(Original_tba89,String)
            End If
            If (Original_tba90 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(429).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(430).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(429).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(430).Value = CType(Original_tba90,String)
            End If
            If (Original_tba91 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(431).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(432).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(431).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(432).Value = CType(Original_tba91,String)
            End If
            If (Original_tba92 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(433).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(434).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(433).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(434).Value = CType(Original_tba92,String)
            End If
            If (Original_tba93 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(435).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(436).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(435).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(436).Value = CType(Original_tba93,String)
            End If
            If (Original_tba94 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(437).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(438).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(437).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(438).Value = CType(Original_tba94,String)
            End If
            If (Original_tba95 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(439).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(440).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(439).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(440).Value = CType(Original_tba95,String)
            End If
            If (Original_tba96 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(441).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(442).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(441).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(442).Value = CType(Original_tba96,String)
            End If
            If (Original_tba97 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(443).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(444).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(443).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(444).Value = CType(Original_tba97,String)
            End If
            If (Original_tba98 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(445).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(446).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(445).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(446).Value = CType(Original_tba98,String)
            End If
            If (Original_tba99 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(447).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(448).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(447).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(448).Value = CType(Original_tba99,String)
            End If
            If (Original_tba100 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(449).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(450).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(449).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(450).Value = CType(Original_tba100,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(451).Value = CType(serial,Integer)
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
