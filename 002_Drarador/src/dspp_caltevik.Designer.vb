Option Strict Off
Option Explicit On

Partial Public Class dspp_caltevik
    Inherits Global.System.Data.DataSet
    
    Partial Public Class caltevikDataTable
        Inherits Global.System.Data.TypedTableBase(Of caltevikRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnserial = MyBase.Columns("serial")
            Me.columnhamza1 = MyBase.Columns("hamza1")
            Me.columnhamza2 = MyBase.Columns("hamza2")
            Me.columnhamza3 = MyBase.Columns("hamza3")
            Me.columnhamza4 = MyBase.Columns("hamza4")
            Me.columnhamza5 = MyBase.Columns("hamza5")
            Me.columnhamza6 = MyBase.Columns("hamza6")
            Me.columnhamza7 = MyBase.Columns("hamza7")
            Me.columnhamza8 = MyBase.Columns("hamza8")
            Me.columnhamza9 = MyBase.Columns("hamza9")
            Me.columnhamza10 = MyBase.Columns("hamza10")
            Me.columnhamza11 = MyBase.Columns("hamza11")
            Me.columnhamza12 = MyBase.Columns("hamza12")
            Me.columnhamza13 = MyBase.Columns("hamza13")
            Me.columnhamza14 = MyBase.Columns("hamza14")
            Me.columnhamza15 = MyBase.Columns("hamza15")
            Me.columnhamza16 = MyBase.Columns("hamza16")
            Me.columnhamza17 = MyBase.Columns("hamza17")
            Me.columnhamza18 = MyBase.Columns("hamza18")
            Me.columnhamza19 = MyBase.Columns("hamza19")
            Me.columnhamza20 = MyBase.Columns("hamza20")
            Me.columnhamza21 = MyBase.Columns("hamza21")
            Me.columnhamza22 = MyBase.Columns("hamza22")
            Me.columnhamza23 = MyBase.Columns("hamza23")
            Me.columnhamza24 = MyBase.Columns("hamza24")
            Me.columnhamza25 = MyBase.Columns("hamza25")
            Me.columnhamza26 = MyBase.Columns("hamza26")
            Me.columnhamza27 = MyBase.Columns("hamza27")
            Me.columnhamza28 = MyBase.Columns("hamza28")
            Me.columnhamza29 = MyBase.Columns("hamza29")
            Me.columnhamza30 = MyBase.Columns("hamza30")
            Me.columnhamza31 = MyBase.Columns("hamza31")
            Me.columnhamza32 = MyBase.Columns("hamza32")
            Me.columnhamza33 = MyBase.Columns("hamza33")
            Me.columnhamza34 = MyBase.Columns("hamza34")
            Me.columnhamza35 = MyBase.Columns("hamza35")
            Me.columnhamza36 = MyBase.Columns("hamza36")
            Me.columnhamza37 = MyBase.Columns("hamza37")
            Me.columnhamza38 = MyBase.Columns("hamza38")
            Me.columnhamza39 = MyBase.Columns("hamza39")
            Me.columnhamza40 = MyBase.Columns("hamza40")
            Me.columnhamza41 = MyBase.Columns("hamza41")
            Me.columnhamza42 = MyBase.Columns("hamza42")
            Me.columnhamza43 = MyBase.Columns("hamza43")
            Me.columnhamza44 = MyBase.Columns("hamza44")
            Me.columnhamza45 = MyBase.Columns("hamza45")
            Me.columnhamza46 = MyBase.Columns("hamza46")
            Me.columnhamza47 = MyBase.Columns("hamza47")
            Me.columnhamza48 = MyBase.Columns("hamza48")
            Me.columnhamza49 = MyBase.Columns("hamza49")
            Me.columnhamza50 = MyBase.Columns("hamza50")
            Me.columntba1 = MyBase.Columns("tba1")
            Me.columntba2 = MyBase.Columns("tba2")
            Me.columntba3 = MyBase.Columns("tba3")
            Me.columntba4 = MyBase.Columns("tba4")
            Me.columntba5 = MyBase.Columns("tba5")
            Me.columntba6 = MyBase.Columns("tba6")
            Me.columntba7 = MyBase.Columns("tba7")
            Me.columntba8 = MyBase.Columns("tba8")
            Me.columntba9 = MyBase.Columns("tba9")
            Me.columntba10 = MyBase.Columns("tba10")
            Me.columntba11 = MyBase.Columns("tba11")
            Me.columntba12 = MyBase.Columns("tba12")
            Me.columntba13 = MyBase.Columns("tba13")
            Me.columntba14 = MyBase.Columns("tba14")
            Me.columntba15 = MyBase.Columns("tba15")
            Me.columntba16 = MyBase.Columns("tba16")
            Me.columntba17 = MyBase.Columns("tba17")
            Me.columntba18 = MyBase.Columns("tba18")
            Me.columntba19 = MyBase.Columns("tba19")
            Me.columntba20 = MyBase.Columns("tba20")
            Me.columntba21 = MyBase.Columns("tba21")
            Me.columntba22 = MyBase.Columns("tba22")
            Me.columntba23 = MyBase.Columns("tba23")
            Me.columntba24 = MyBase.Columns("tba24")
            Me.columntba25 = MyBase.Columns("tba25")
            Me.columntba26 = MyBase.Columns("tba26")
            Me.columntba27 = MyBase.Columns("tba27")
            Me.columntba28 = MyBase.Columns("tba28")
            Me.columntba29 = MyBase.Columns("tba29")
            Me.columntba30 = MyBase.Columns("tba30")
            Me.columntba31 = MyBase.Columns("tba31")
            Me.columntba32 = MyBase.Columns("tba32")
            Me.columntba33 = MyBase.Columns("tba33")
            Me.columntba34 = MyBase.Columns("tba34")
            Me.columntba35 = MyBase.Columns("tba35")
            Me.columntba36 = MyBase.Columns("tba36")
            Me.columntba37 = MyBase.Columns("tba37")
            Me.columntba38 = MyBase.Columns("tba38")
            Me.columntba39 = MyBase.Columns("tba39")
            Me.columntba40 = MyBase.Columns("tba40")
            Me.columntba41 = MyBase.Columns("tba41")
            Me.columntba42 = MyBase.Columns("tba42")
            Me.columntba43 = MyBase.Columns("tba43")
            Me.columntba44 = MyBase.Columns("tba44")
            Me.columntba45 = MyBase.Columns("tba45")
            Me.columntba46 = MyBase.Columns("tba46")
            Me.columntba47 = MyBase.Columns("tba47")
            Me.columntba48 = MyBase.Columns("tba48")
            Me.columntba49 = MyBase.Columns("tba49")
            Me.columntba50 = MyBase.Columns("tba50")
        End Sub
        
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
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewcaltevikRow() As caltevikRow
            Return CType(Me.NewRow,caltevikRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New caltevikRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(caltevikRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.caltevikRowChangedEvent) Is Nothing) Then
                RaiseEvent caltevikRowChanged(Me, New caltevikRowChangeEvent(CType(e.Row,caltevikRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.caltevikRowChangingEvent) Is Nothing) Then
                RaiseEvent caltevikRowChanging(Me, New caltevikRowChangeEvent(CType(e.Row,caltevikRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.caltevikRowDeletedEvent) Is Nothing) Then
                RaiseEvent caltevikRowDeleted(Me, New caltevikRowChangeEvent(CType(e.Row,caltevikRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.caltevikRowDeletingEvent) Is Nothing) Then
                RaiseEvent caltevikRowDeleting(Me, New caltevikRowChangeEvent(CType(e.Row,caltevikRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemovecaltevikRow(ByVal row As caltevikRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
