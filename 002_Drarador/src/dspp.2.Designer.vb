Option Strict Off
Option Explicit On

Partial Public Class dspp
    Inherits Global.System.Data.DataSet
    
    Partial Public Class caltevikDataTable
        Inherits Global.System.Data.TypedTableBase(Of caltevikRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnserial = New Global.System.Data.DataColumn("serial", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnserial)
            Me.columnhamza1 = New Global.System.Data.DataColumn("hamza1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza1)
            Me.columnhamza2 = New Global.System.Data.DataColumn("hamza2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza2)
            Me.columnhamza3 = New Global.System.Data.DataColumn("hamza3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza3)
            Me.columnhamza4 = New Global.System.Data.DataColumn("hamza4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza4)
            Me.columnhamza5 = New Global.System.Data.DataColumn("hamza5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza5)
            Me.columnhamza6 = New Global.System.Data.DataColumn("hamza6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza6)
            Me.columnhamza7 = New Global.System.Data.DataColumn("hamza7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza7)
            Me.columnhamza8 = New Global.System.Data.DataColumn("hamza8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza8)
            Me.columnhamza9 = New Global.System.Data.DataColumn("hamza9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza9)
            Me.columnhamza10 = New Global.System.Data.DataColumn("hamza10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza10)
            Me.columnhamza11 = New Global.System.Data.DataColumn("hamza11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza11)
            Me.columnhamza12 = New Global.System.Data.DataColumn("hamza12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza12)
            Me.columnhamza13 = New Global.System.Data.DataColumn("hamza13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza13)
            Me.columnhamza14 = New Global.System.Data.DataColumn("hamza14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza14)
            Me.columnhamza15 = New Global.System.Data.DataColumn("hamza15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza15)
            Me.columnhamza16 = New Global.System.Data.DataColumn("hamza16", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza16)
            Me.columnhamza17 = New Global.System.Data.DataColumn("hamza17", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza17)
            Me.columnhamza18 = New Global.System.Data.DataColumn("hamza18", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza18)
            Me.columnhamza19 = New Global.System.Data.DataColumn("hamza19", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza19)
            Me.columnhamza20 = New Global.System.Data.DataColumn("hamza20", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza20)
            Me.columnhamza21 = New Global.System.Data.DataColumn("hamza21", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza21)
            Me.columnhamza22 = New Global.System.Data.DataColumn("hamza22", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza22)
            Me.columnhamza23 = New Global.System.Data.DataColumn("hamza23", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza23)
            Me.columnhamza24 = New Global.System.Data.DataColumn("hamza24", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza24)
            Me.columnhamza25 = New Global.System.Data.DataColumn("hamza25", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza25)
            Me.columnhamza26 = New Global.System.Data.DataColumn("hamza26", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza26)
            Me.columnhamza27 = New Global.System.Data.DataColumn("hamza27", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza27)
            Me.columnhamza28 = New Global.System.Data.DataColumn("hamza28", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza28)
            Me.columnhamza29 = New Global.System.Data.DataColumn("hamza29", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza29)
            Me.columnhamza30 = New Global.System.Data.DataColumn("hamza30", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza30)
            Me.columnhamza31 = New Global.System.Data.DataColumn("hamza31", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza31)
            Me.columnhamza32 = New Global.System.Data.DataColumn("hamza32", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza32)
            Me.columnhamza33 = New Global.System.Data.DataColumn("hamza33", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza33)
            Me.columnhamza34 = New Global.System.Data.DataColumn("hamza34", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza34)
            Me.columnhamza35 = New Global.System.Data.DataColumn("hamza35", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza35)
            Me.columnhamza36 = New Global.System.Data.DataColumn("hamza36", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza36)
            Me.columnhamza37 = New Global.System.Data.DataColumn("hamza37", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza37)
            Me.columnhamza38 = New Global.System.Data.DataColumn("hamza38", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza38)
            Me.columnhamza39 = New Global.System.Data.DataColumn("hamza39", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza39)
            Me.columnhamza40 = New Global.System.Data.DataColumn("hamza40", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza40)
            Me.columnhamza41 = New Global.System.Data.DataColumn("hamza41", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza41)
            Me.columnhamza42 = New Global.System.Data.DataColumn("hamza42", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza42)
            Me.columnhamza43 = New Global.System.Data.DataColumn("hamza43", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza43)
            Me.columnhamza44 = New Global.System.Data.DataColumn("hamza44", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza44)
            Me.columnhamza45 = New Global.System.Data.DataColumn("hamza45", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza45)
            Me.columnhamza46 = New Global.System.Data.DataColumn("hamza46", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza46)
            Me.columnhamza47 = New Global.System.Data.DataColumn("hamza47", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza47)
            Me.columnhamza48 = New Global.System.Data.DataColumn("hamza48", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza48)
            Me.columnhamza49 = New Global.System.Data.DataColumn("hamza49", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza49)
            Me.columnhamza50 = New Global.System.Data.DataColumn("hamza50", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhamza50)
            Me.columntba1 = New Global.System.Data.DataColumn("tba1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba1)
            Me.columntba2 = New Global.System.Data.DataColumn("tba2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba2)
            Me.columntba3 = New Global.System.Data.DataColumn("tba3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba3)
            Me.columntba4 = New Global.System.Data.DataColumn("tba4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba4)
            Me.columntba5 = New Global.System.Data.DataColumn("tba5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba5)
            Me.columntba6 = New Global.System.Data.DataColumn("tba6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba6)
            Me.columntba7 = New Global.System.Data.DataColumn("tba7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba7)
            Me.columntba8 = New Global.System.Data.DataColumn("tba8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba8)
            Me.columntba9 = New Global.System.Data.DataColumn("tba9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba9)
            Me.columntba10 = New Global.System.Data.DataColumn("tba10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba10)
            Me.columntba11 = New Global.System.Data.DataColumn("tba11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba11)
            Me.columntba12 = New Global.System.Data.DataColumn("tba12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba12)
            Me.columntba13 = New Global.System.Data.DataColumn("tba13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba13)
            Me.columntba14 = New Global.System.Data.DataColumn("tba14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba14)
            Me.columntba15 = New Global.System.Data.DataColumn("tba15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba15)
            Me.columntba16 = New Global.System.Data.DataColumn("tba16", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba16)
            Me.columntba17 = New Global.System.Data.DataColumn("tba17", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba17)
            Me.columntba18 = New Global.System.Data.DataColumn("tba18", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba18)
            Me.columntba19 = New Global.System.Data.DataColumn("tba19", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba19)
            Me.columntba20 = New Global.System.Data.DataColumn("tba20", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba20)
            Me.columntba21 = New Global.System.Data.DataColumn("tba21", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba21)
            Me.columntba22 = New Global.System.Data.DataColumn("tba22", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba22)
            Me.columntba23 = New Global.System.Data.DataColumn("tba23", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba23)
            Me.columntba24 = New Global.System.Data.DataColumn("tba24", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba24)
            Me.columntba25 = New Global.System.Data.DataColumn("tba25", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba25)
            Me.columntba26 = New Global.System.Data.DataColumn("tba26", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba26)
            Me.columntba27 = New Global.System.Data.DataColumn("tba27", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba27)
            Me.columntba28 = New Global.System.Data.DataColumn("tba28", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba28)
            Me.columntba29 = New Global.System.Data.DataColumn("tba29", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba29)
            Me.columntba30 = New Global.System.Data.DataColumn("tba30", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba30)
            Me.columntba31 = New Global.System.Data.DataColumn("tba31", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba31)
            Me.columntba32 = New Global.System.Data.DataColumn("tba32", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba32)
            Me.columntba33 = New Global.System.Data.DataColumn("tba33", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba33)
            Me.columntba34 = New Global.System.Data.DataColumn("tba34", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba34)
            Me.columntba35 = New Global.System.Data.DataColumn("tba35", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba35)
            Me.columntba36 = New Global.System.Data.DataColumn("tba36", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba36)
            Me.columntba37 = New Global.System.Data.DataColumn("tba37", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba37)
            Me.columntba38 = New Global.System.Data.DataColumn("tba38", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba38)
            Me.columntba39 = New Global.System.Data.DataColumn("tba39", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba39)
            Me.columntba40 = New Global.System.Data.DataColumn("tba40", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba40)
            Me.columntba41 = New Global.System.Data.DataColumn("tba41", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba41)
            Me.columntba42 = New Global.System.Data.DataColumn("tba42", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba42)
            Me.columntba43 = New Global.System.Data.DataColumn("tba43", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba43)
            Me.columntba44 = New Global.System.Data.DataColumn("tba44", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba44)
            Me.columntba45 = New Global.System.Data.DataColumn("tba45", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba45)
            Me.columntba46 = New Global.System.Data.DataColumn("tba46", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba46)
            Me.columntba47 = New Global.System.Data.DataColumn("tba47", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba47)
            Me.columntba48 = New Global.System.Data.DataColumn("tba48", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba48)
            Me.columntba49 = New Global.System.Data.DataColumn("tba49", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba49)
            Me.columntba50 = New Global.System.Data.DataColumn("tba50", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba50)
            Me.columntba51 = New Global.System.Data.DataColumn("tba51", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba51)
            Me.columntba52 = New Global.System.Data.DataColumn("tba52", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba52)
            Me.columntba53 = New Global.System.Data.DataColumn("tba53", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba53)
            Me.columntba54 = New Global.System.Data.DataColumn("tba54", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba54)
            Me.columntba55 = New Global.System.Data.DataColumn("tba55", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba55)
            Me.columntba56 = New Global.System.Data.DataColumn("tba56", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba56)
            Me.columntba57 = New Global.System.Data.DataColumn("tba57", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba57)
            Me.columntba58 = New Global.System.Data.DataColumn("tba58", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba58)
            Me.columntba59 = New Global.System.Data.DataColumn("tba59", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba59)
            Me.columntba60 = New Global.System.Data.DataColumn("tba60", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba60)
            Me.columntba61 = New Global.System.Data.DataColumn("tba61", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba61)
            Me.columntba62 = New Global.System.Data.DataColumn("tba62", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba62)
            Me.columntba63 = New Global.System.Data.DataColumn("tba63", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba63)
            Me.columntba64 = New Global.System.Data.DataColumn("tba64", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba64)
            Me.columntba65 = New Global.System.Data.DataColumn("tba65", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba65)
            Me.columntba66 = New Global.System.Data.DataColumn("tba66", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba66)
            Me.columntba67 = New Global.System.Data.DataColumn("tba67", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba67)
            Me.columntba68 = New Global.System.Data.DataColumn("tba68", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba68)
            Me.columntba69 = New Global.System.Data.DataColumn("tba69", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba69)
            Me.columntba70 = New Global.System.Data.DataColumn("tba70", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba70)
            Me.columntba71 = New Global.System.Data.DataColumn("tba71", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba71)
            Me.columntba72 = New Global.System.Data.DataColumn("tba72", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba72)
            Me.columntba73 = New Global.System.Data.DataColumn("tba73", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba73)
            Me.columntba74 = New Global.System.Data.DataColumn("tba74", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba74)
            Me.columntba75 = New Global.System.Data.DataColumn("tba75", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba75)
            Me.columntba76 = New Global.System.Data.DataColumn("tba76", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba76)
            Me.columntba77 = New Global.System.Data.DataColumn("tba77", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba77)
            Me.columntba78 = New Global.System.Data.DataColumn("tba78", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba78)
            Me.columntba79 = New Global.System.Data.DataColumn("tba79", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba79)
            Me.columntba80 = New Global.System.Data.DataColumn("tba80", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba80)
            Me.columntba81 = New Global.System.Data.DataColumn("tba81", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba81)
            Me.columntba82 = New Global.System.Data.DataColumn("tba82", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba82)
            Me.columntba83 = New Global.System.Data.DataColumn("tba83", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba83)
            Me.columntba84 = New Global.System.Data.DataColumn("tba84", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba84)
            Me.columntba85 = New Global.System.Data.DataColumn("tba85", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba85)
            Me.columntba86 = New Global.System.Data.DataColumn("tba86", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba86)
            Me.columntba87 = New Global.System.Data.DataColumn("tba87", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba87)
            Me.columntba88 = New Global.System.Data.DataColumn("tba88", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba88)
            Me.columntba89 = New Global.System.Data.DataColumn("tba89", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba89)
            Me.columntba90 = New Global.System.Data.DataColumn("tba90", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba90)
            Me.columntba91 = New Global.System.Data.DataColumn("tba91", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba91)
            Me.columntba92 = New Global.System.Data.DataColumn("tba92", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba92)
            Me.columntba93 = New Global.System.Data.DataColumn("tba93", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba93)
            Me.columntba94 = New Global.System.Data.DataColumn("tba94", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba94)
            Me.columntba95 = New Global.System.Data.DataColumn("tba95", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba95)
            Me.columntba96 = New Global.System.Data.DataColumn("tba96", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba96)
            Me.columntba97 = New Global.System.Data.DataColumn("tba97", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba97)
            Me.columntba98 = New Global.System.Data.DataColumn("tba98", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba98)
            Me.columntba99 = New Global.System.Data.DataColumn("tba99", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba99)
            Me.columntba100 = New Global.System.Data.DataColumn("tba100", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntba100)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnserial}, true))
            Me.columnserial.AutoIncrement = true
            Me.columnserial.AutoIncrementSeed = -1
            Me.columnserial.AutoIncrementStep = -1
            Me.columnserial.AllowDBNull = false
            Me.columnserial.ReadOnly = true
            Me.columnserial.Unique = true
            Me.columnhamza1.MaxLength = 1200
            Me.columnhamza2.MaxLength = 1200
            Me.columnhamza3.MaxLength = 1200
            Me.columnhamza4.MaxLength = 1200
            Me.columnhamza5.MaxLength = 3000
            Me.columnhamza6.MaxLength = 1200
            Me.columnhamza7.MaxLength = 1200
            Me.columnhamza8.MaxLength = 1200
            Me.columnhamza9.MaxLength = 1200
            Me.columnhamza10.MaxLength = 1200
            Me.columnhamza11.MaxLength = 1200
            Me.columnhamza12.MaxLength = 1200
            Me.columnhamza13.MaxLength = 1200
            Me.columnhamza14.MaxLength = 1200
            Me.columnhamza15.MaxLength = 1200
            Me.columnhamza16.MaxLength = 1200
            Me.columnhamza17.MaxLength = 1200
            Me.columnhamza18.MaxLength = 1200
            Me.columnhamza19.MaxLength = 1200
            Me.columnhamza20.MaxLength = 1200
            Me.columnhamza21.MaxLength = 1200
            Me.columnhamza22.MaxLength = 1200
            Me.columnhamza23.MaxLength = 1200
            Me.columnhamza24.MaxLength = 1200
            Me.columnhamza25.MaxLength = 1200
            Me.columnhamza26.MaxLength = 1200
            Me.columnhamza27.MaxLength = 1200
            Me.columnhamza28.MaxLength = 1200
            Me.columnhamza29.MaxLength = 1200
            Me.columnhamza30.MaxLength = 1200
            Me.columnhamza31.MaxLength = 1200
            Me.columnhamza32.MaxLength = 1200
            Me.columnhamza33.MaxLength = 1200
            Me.columnhamza34.MaxLength = 1200
            Me.columnhamza35.MaxLength = 1200
            Me.columnhamza36.MaxLength = 1200
            Me.columnhamza37.MaxLength = 1200
            Me.columnhamza38.MaxLength = 1200
            Me.columnhamza39.MaxLength = 1200
            Me.columnhamza40.MaxLength = 1200
            Me.columnhamza41.MaxLength = 1200
            Me.columnhamza42.MaxLength = 1200
            Me.columnhamza43.MaxLength = 1200
            Me.columnhamza44.MaxLength = 1200
            Me.columnhamza45.MaxLength = 1200
            Me.columnhamza46.MaxLength = 1200
            Me.columnhamza47.MaxLength = 1200
            Me.columnhamza48.MaxLength = 1200
            Me.columnhamza49.MaxLength = 1200
            Me.columnhamza50.MaxLength = 1200
            Me.columntba1.MaxLength = 1200
            Me.columntba2.MaxLength = 1200
            Me.columntba3.MaxLength = 1200
            Me.columntba4.MaxLength = 1200
            Me.columntba5.MaxLength = 1200
            Me.columntba6.MaxLength = 1200
            Me.columntba7.MaxLength = 1200
            Me.columntba8.MaxLength = 1200
            Me.columntba9.MaxLength = 1200
            Me.columntba10.MaxLength = 1200
            Me.columntba11.MaxLength = 1200
            Me.columntba12.MaxLength = 1200
            Me.columntba13.MaxLength = 1200
            Me.columntba14.MaxLength = 1200
            Me.columntba15.MaxLength = 1200
            Me.columntba16.MaxLength = 1200
            Me.columntba17.MaxLength = 1200
            Me.columntba18.MaxLength = 1200
            Me.columntba19.MaxLength = 1200
            Me.columntba20.MaxLength = 1200
            Me.columntba21.MaxLength = 1200
            Me.columntba22.MaxLength = 1200
            Me.columntba23.MaxLength = 1200
            Me.columntba24.MaxLength = 1200
            Me.columntba25.MaxLength = 1200
            Me.columntba26.MaxLength = 1200
            Me.columntba27.MaxLength = 1200
            Me.columntba28.MaxLength = 1200
            Me.columntba29.MaxLength = 1200
            Me.columntba30.MaxLength = 1200
            Me.columntba31.MaxLength = 1200
            Me.columntba32.MaxLength = 1200
            Me.columntba33.MaxLength = 1200
            Me.columntba34.MaxLength = 1200
            Me.columntba35.MaxLength = 1200
            Me.columntba36.MaxLength = 1200
            Me.columntba37.MaxLength = 1200
            Me.columntba38.MaxLength = 1200
            Me.columntba39.MaxLength = 1200
            Me.columntba40.MaxLength = 1200
            Me.columntba41.MaxLength = 1200
            Me.columntba42.MaxLength = 1200
            Me.columntba43.MaxLength = 1200
            Me.columntba44.MaxLength = 1200
            Me.columntba45.MaxLength = 1200
            Me.columntba46.MaxLength = 1200
            Me.columntba47.MaxLength = 1200
            Me.columntba48.MaxLength = 1200
            Me.columntba49.MaxLength = 1200
            Me.columntba50.MaxLength = 1200
            Me.columntba51.MaxLength = 1200
            Me.columntba52.MaxLength = 1200
            Me.columntba53.MaxLength = 1200
            Me.columntba54.MaxLength = 1200
            Me.columntba55.MaxLength = 1200
            Me.columntba56.MaxLength = 1200
            Me.columntba57.MaxLength = 1200
            Me.columntba58.MaxLength = 1200
            Me.columntba59.MaxLength = 1200
            Me.columntba60.MaxLength = 1200
            Me.columntba61.MaxLength = 1200
            Me.columntba62.MaxLength = 1200
            Me.columntba63.MaxLength = 1200
            Me.columntba64.MaxLength = 1200
            Me.columntba65.MaxLength = 1200
            Me.columntba66.MaxLength = 1200
            Me.columntba67.MaxLength = 1200
            Me.columntba68.MaxLength = 1200
            Me.columntba69.MaxLength = 1200
            Me.columntba70.MaxLength = 1200
            Me.columntba71.MaxLength = 1200
            Me.columntba72.MaxLength = 1200
            Me.columntba73.MaxLength = 1200
            Me.columntba74.MaxLength = 1200
            Me.columntba75.MaxLength = 1200
            Me.columntba76.MaxLength = 1200
            Me.columntba77.MaxLength = 1200
            Me.columntba78.MaxLength = 1200
            Me.columntba79.MaxLength = 1200
            Me.columntba80.MaxLength = 1200
            Me.columntba81.MaxLength = 1200
            Me.columntba82.MaxLength = 1200
            Me.columntba83.MaxLength = 1200
            Me.columntba84.MaxLength = 1200
            Me.columntba85.MaxLength = 1200
            Me.columntba86.MaxLength = 1200
            Me.columntba87.MaxLength = 1200
            Me.columntba88.MaxLength = 1200
            Me.columntba89.MaxLength = 1200
            Me.columntba90.MaxLength = 1200
            Me.columntba91.MaxLength = 1200
            Me.columntba92.MaxLength = 1200
            Me.columntba93.MaxLength = 1200
            Me.columntba94.MaxLength = 1200
            Me.columntba95.MaxLength = 1200
            Me.columntba96.MaxLength = 1200
            Me.columntba97.MaxLength = 1200
            Me.columntba98.MaxLength = 1200
            Me.columntba99.MaxLength = 1200
            Me.columntba100.MaxLength = 1200
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewcaltevikRow() As caltevikRow
            Return CType(Me.NewRow,caltevikRow)
        End Function
        
    End Class
    
End Class
