Option Strict Off
Option Explicit On

Partial Public Class dspp
    Inherits Global.System.Data.DataSet
    
    Partial Public Class caltevikDataTable
        Inherits Global.System.Data.TypedTableBase(Of caltevikRow)
        
        Private columnserial As Global.System.Data.DataColumn
        
        Private columnhamza1 As Global.System.Data.DataColumn
        
        Private columnhamza2 As Global.System.Data.DataColumn
        
        Private columnhamza3 As Global.System.Data.DataColumn
        
        Private columnhamza4 As Global.System.Data.DataColumn
        
        Private columnhamza5 As Global.System.Data.DataColumn
        
        Private columnhamza6 As Global.System.Data.DataColumn
        
        Private columnhamza7 As Global.System.Data.DataColumn
        
        Private columnhamza8 As Global.System.Data.DataColumn
        
        Private columnhamza9 As Global.System.Data.DataColumn
        
        Private columnhamza10 As Global.System.Data.DataColumn
        
        Private columnhamza11 As Global.System.Data.DataColumn
        
        Private columnhamza12 As Global.System.Data.DataColumn
        
        Private columnhamza13 As Global.System.Data.DataColumn
        
        Private columnhamza14 As Global.System.Data.DataColumn
        
        Private columnhamza15 As Global.System.Data.DataColumn
        
        Private columnhamza16 As Global.System.Data.DataColumn
        
        Private columnhamza17 As Global.System.Data.DataColumn
        
        Private columnhamza18 As Global.System.Data.DataColumn
        
        Private columnhamza19 As Global.System.Data.DataColumn
        
        Private columnhamza20 As Global.System.Data.DataColumn
        
        Private columnhamza21 As Global.System.Data.DataColumn
        
        Private columnhamza22 As Global.System.Data.DataColumn
        
        Private columnhamza23 As Global.System.Data.DataColumn
        
        Private columnhamza24 As Global.System.Data.DataColumn
        
        Private columnhamza25 As Global.System.Data.DataColumn
        
        Private columnhamza26 As Global.System.Data.DataColumn
        
        Private columnhamza27 As Global.System.Data.DataColumn
        
        Private columnhamza28 As Global.System.Data.DataColumn
        
        Private columnhamza29 As Global.System.Data.DataColumn
        
        Private columnhamza30 As Global.System.Data.DataColumn
        
        Private columnhamza31 As Global.System.Data.DataColumn
        
        Private columnhamza32 As Global.System.Data.DataColumn
        
        Private columnhamza33 As Global.System.Data.DataColumn
        
        Private columnhamza34 As Global.System.Data.DataColumn
        
        Private columnhamza35 As Global.System.Data.DataColumn
        
        Private columnhamza36 As Global.System.Data.DataColumn
        
        Private columnhamza37 As Global.System.Data.DataColumn
        
        Private columnhamza38 As Global.System.Data.DataColumn
        
        Private columnhamza39 As Global.System.Data.DataColumn
        
        Private columnhamza40 As Global.System.Data.DataColumn
        
        Private columnhamza41 As Global.System.Data.DataColumn
        
        Private columnhamza42 As Global.System.Data.DataColumn
        
        Private columnhamza43 As Global.System.Data.DataColumn
        
        Private columnhamza44 As Global.System.Data.DataColumn
        
        Private columnhamza45 As Global.System.Data.DataColumn
        
        Private columnhamza46 As Global.System.Data.DataColumn
        
        Private columnhamza47 As Global.System.Data.DataColumn
        
        Private columnhamza48 As Global.System.Data.DataColumn
        
        Private columnhamza49 As Global.System.Data.DataColumn
        
        Private columnhamza50 As Global.System.Data.DataColumn
        
        Private columntba1 As Global.System.Data.DataColumn
        
        Private columntba2 As Global.System.Data.DataColumn
        
        Private columntba3 As Global.System.Data.DataColumn
        
        Private columntba4 As Global.System.Data.DataColumn
        
        Private columntba5 As Global.System.Data.DataColumn
        
        Private columntba6 As Global.System.Data.DataColumn
        
        Private columntba7 As Global.System.Data.DataColumn
        
        Private columntba8 As Global.System.Data.DataColumn
        
        Private columntba9 As Global.System.Data.DataColumn
        
        Private columntba10 As Global.System.Data.DataColumn
        
        Private columntba11 As Global.System.Data.DataColumn
        
        Private columntba12 As Global.System.Data.DataColumn
        
        Private columntba13 As Global.System.Data.DataColumn
        
        Private columntba14 As Global.System.Data.DataColumn
        
        Private columntba15 As Global.System.Data.DataColumn
        
        Private columntba16 As Global.System.Data.DataColumn
        
        Private columntba17 As Global.System.Data.DataColumn
        
        Private columntba18 As Global.System.Data.DataColumn
        
        Private columntba19 As Global.System.Data.DataColumn
        
        Private columntba20 As Global.System.Data.DataColumn
        
        Private columntba21 As Global.System.Data.DataColumn
        
        Private columntba22 As Global.System.Data.DataColumn
        
        Private columntba23 As Global.System.Data.DataColumn
        
        Private columntba24 As Global.System.Data.DataColumn
        
        Private columntba25 As Global.System.Data.DataColumn
        
        Private columntba26 As Global.System.Data.DataColumn
        
        Private columntba27 As Global.System.Data.DataColumn
        
        Private columntba28 As Global.System.Data.DataColumn
        
        Private columntba29 As Global.System.Data.DataColumn
        
        Private columntba30 As Global.System.Data.DataColumn
        
        Private columntba31 As Global.System.Data.DataColumn
        
        Private columntba32 As Global.System.Data.DataColumn
        
        Private columntba33 As Global.System.Data.DataColumn
        
        Private columntba34 As Global.System.Data.DataColumn
        
        Private columntba35 As Global.System.Data.DataColumn
        
        Private columntba36 As Global.System.Data.DataColumn
        
        Private columntba37 As Global.System.Data.DataColumn
        
        Private columntba38 As Global.System.Data.DataColumn
        
        Private columntba39 As Global.System.Data.DataColumn
        
        Private columntba40 As Global.System.Data.DataColumn
        
        Private columntba41 As Global.System.Data.DataColumn
        
        Private columntba42 As Global.System.Data.DataColumn
        
        Private columntba43 As Global.System.Data.DataColumn
        
        Private columntba44 As Global.System.Data.DataColumn
        
        Private columntba45 As Global.System.Data.DataColumn
        
        Private columntba46 As Global.System.Data.DataColumn
        
        Private columntba47 As Global.System.Data.DataColumn
        
        Private columntba48 As Global.System.Data.DataColumn
        
        Private columntba49 As Global.System.Data.DataColumn
        
        Private columntba50 As Global.System.Data.DataColumn
        
        Private columntba51 As Global.System.Data.DataColumn
        
        Private columntba52 As Global.System.Data.DataColumn
        
        Private columntba53 As Global.System.Data.DataColumn
        
        Private columntba54 As Global.System.Data.DataColumn
        
        Private columntba55 As Global.System.Data.DataColumn
        
        Private columntba56 As Global.System.Data.DataColumn
        
        Private columntba57 As Global.System.Data.DataColumn
        
        Private columntba58 As Global.System.Data.DataColumn
        
        Private columntba59 As Global.System.Data.DataColumn
        
        Private columntba60 As Global.System.Data.DataColumn
        
        Private columntba61 As Global.System.Data.DataColumn
        
        Private columntba62 As Global.System.Data.DataColumn
        
        Private columntba63 As Global.System.Data.DataColumn
        
        Private columntba64 As Global.System.Data.DataColumn
        
        Private columntba65 As Global.System.Data.DataColumn
        
        Private columntba66 As Global.System.Data.DataColumn
        
        Private columntba67 As Global.System.Data.DataColumn
        
        Private columntba68 As Global.System.Data.DataColumn
        
        Private columntba69 As Global.System.Data.DataColumn
        
        Private columntba70 As Global.System.Data.DataColumn
        
        Private columntba71 As Global.System.Data.DataColumn
        
        Private columntba72 As Global.System.Data.DataColumn
        
        Private columntba73 As Global.System.Data.DataColumn
        
        Private columntba74 As Global.System.Data.DataColumn
        
        Private columntba75 As Global.System.Data.DataColumn
        
        Private columntba76 As Global.System.Data.DataColumn
        
        Private columntba77 As Global.System.Data.DataColumn
        
        Private columntba78 As Global.System.Data.DataColumn
        
        Private columntba79 As Global.System.Data.DataColumn
        
        Private columntba80 As Global.System.Data.DataColumn
        
        Private columntba81 As Global.System.Data.DataColumn
        
        Private columntba82 As Global.System.Data.DataColumn
        
        Private columntba83 As Global.System.Data.DataColumn
        
        Private columntba84 As Global.System.Data.DataColumn
        
        Private columntba85 As Global.System.Data.DataColumn
        
        Private columntba86 As Global.System.Data.DataColumn
        
        Private columntba87 As Global.System.Data.DataColumn
        
        Private columntba88 As Global.System.Data.DataColumn
        
        Private columntba89 As Global.System.Data.DataColumn
        
        Private columntba90 As Global.System.Data.DataColumn
        
        Private columntba91 As Global.System.Data.DataColumn
        
        Private columntba92 As Global.System.Data.DataColumn
        
        Private columntba93 As Global.System.Data.DataColumn
        
        Private columntba94 As Global.System.Data.DataColumn
        
        Private columntba95 As Global.System.Data.DataColumn
        
        Private columntba96 As Global.System.Data.DataColumn
        
        Private columntba97 As Global.System.Data.DataColumn
        
        Private columntba98 As Global.System.Data.DataColumn
        
        Private columntba99 As Global.System.Data.DataColumn
        
        Private columntba100 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property tba97Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba97
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property tba98Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba98
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property tba99Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba99
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property tba100Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba100
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As caltevikRow
            Get
                Return CType(Me.Rows(index),caltevikRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event caltevikRowChanging As caltevikRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event caltevikRowChanged As caltevikRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event caltevikRowDeleting As caltevikRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event caltevikRowDeleted As caltevikRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddcaltevikRow(ByVal row As caltevikRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddcaltevikRow( _
                    ByVal hamza1 As String,  _
                    ByVal hamza2 As String,  _
                    ByVal hamza3 As String,  _
                    ByVal hamza4 As String,  _
                    ByVal hamza5 As String,  _
                    ByVal hamza6 As String,  _
                    ByVal hamza7 As String,  _
                    ByVal hamza8 As String,  _
                    ByVal hamza9 As String,  _
                    ByVal hamza10 As String,  _
                    ByVal hamza11 As String,  _
                    ByVal hamza12 As String,  _
                    ByVal hamza13 As String,  _
                    ByVal hamza14 As String,  _
                    ByVal hamza15 As String,  _
                    ByVal hamza16 As String,  _
                    ByVal hamza17 As String,  _
                    ByVal hamza18 As String,  _
                    ByVal hamza19 As String,  _
                    ByVal hamza20 As String,  _
                    ByVal hamza21 As String,  _
                    ByVal hamza22 As String,  _
                    ByVal hamza23 As String,  _
                    ByVal hamza24 As String,  _
                    ByVal hamza25 As String,  _
                    ByVal hamza26 As String,  _
                    ByVal hamza27 As String,  _
                    ByVal hamza28 As String,  _
                    ByVal hamza29 As String,  _
                    ByVal hamza30 As String,  _
                    ByVal hamza31 As String,  _
                    ByVal hamza32 As String,  _
                    ByVal hamza33 As String,  _
                    ByVal hamza34 As String,  _
                    ByVal hamza35 As String,  _
                    ByVal hamza36 As String,  _
                    ByVal hamza37 As String,  _
                    ByVal hamza38 As String,  _
                    ByVal hamza39 As String,  _
                    ByVal hamza40 As String,  _
                    ByVal hamza41 As String,  _
                    ByVal hamza42 As String,  _
                    ByVal hamza43 As String,  _
                    ByVal hamza44 As String,  _
                    ByVal hamza45 As String,  _
                    ByVal hamza46 As String,  _
                    ByVal hamza47 As String,  _
                    ByVal hamza48 As String,  _
                    ByVal hamza49 As String,  _
                    ByVal hamza50 As String,  _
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
                    ByVal tba100 As String) As caltevikRow
            Dim rowcaltevikRow As caltevikRow = CType(Me.NewRow,caltevikRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, hamza1, hamza2, hamza3, hamza4, hamza5, hamza6, hamza7, hamza8, hamza9, hamza10, hamza11, hamza12, hamza13, hamza14, hamza15, hamza16, hamza17, hamza18, hamza19, hamza20, hamza21, hamza22, hamza23, hamza24, hamza25, hamza26, hamza27, hamza28, hamza29, hamza30, hamza31, hamza32, hamza33, hamza34, hamza35, hamza36, hamza37, hamza38, hamza39, hamza40, hamza41, hamza42, hamza43, hamza44, hamza45, hamza46, hamza47, hamza48, hamza49, hamza50, tba1, tba2, tba3, tba4, tba5, tba6, tba7, tba8, tba9, tba10, tba11, tba12, tba13, tba14, tba15, tba16, tba17, tba18, tba19, tba20, tba21, tba22, tba23, tba24, tba25, tba26, tba27, tba28, tba29, tba30, tba31, tba32, tba33, tba34, tba35, tba36, tba37, tba38, tba39, tba40, tba41, tba42, tba43, tba44, tba45, tba46, tba47, tba48, tba49, tba50, tba51, tba52, tba53, tba54, tba55, tba56, tba57, tba58, tba59, tba60, tba61, tba62, tba63, tba64, tba65, tba66, tba67, tba68, tba69, tba70, tba71, tba72, tba73, tba74, tba75, tba76, tba77, tba78, tba79, tba80, tba81, tba82, tba83, tba84, tba85, tba86, tba87, tba88, tba89, tba90, tba91, tba92, tba93, tba94, tba95, tba96, tba97, tba98, tba99, tba100}
            rowcaltevikRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowcaltevikRow)
            Return rowcaltevikRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByserial(ByVal serial As Integer) As caltevikRow
            Return CType(Me.Rows.Find(New Object() {serial}),caltevikRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As caltevikDataTable = CType(MyBase.Clone,caltevikDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New caltevikDataTable()
        End Function
        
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
            Me.columntba51 = MyBase.Columns("tba51")
            Me.columntba52 = MyBase.Columns("tba52")
            Me.columntba53 = MyBase.Columns("tba53")
            Me.columntba54 = MyBase.Columns("tba54")
            Me.columntba55 = MyBase.Columns("tba55")
            Me.columntba56 = MyBase.Columns("tba56")
            Me.columntba57 = MyBase.Columns("tba57")
            Me.columntba58 = MyBase.Columns("tba58")
            Me.columntba59 = MyBase.Columns("tba59")
            Me.columntba60 = MyBase.Columns("tba60")
            Me.columntba61 = MyBase.Columns("tba61")
            Me.columntba62 = MyBase.Columns("tba62")
            Me.columntba63 = MyBase.Columns("tba63")
            Me.columntba64 = MyBase.Columns("tba64")
            Me.columntba65 = MyBase.Columns("tba65")
            Me.columntba66 = MyBase.Columns("tba66")
            Me.columntba67 = MyBase.Columns("tba67")
            Me.columntba68 = MyBase.Columns("tba68")
            Me.columntba69 = MyBase.Columns("tba69")
            Me.columntba70 = MyBase.Columns("tba70")
            Me.columntba71 = MyBase.Columns("tba71")
            Me.columntba72 = MyBase.Columns("tba72")
            Me.columntba73 = MyBase.Columns("tba73")
            Me.columntba74 = MyBase.Columns("tba74")
            Me.columntba75 = MyBase.Columns("tba75")
            Me.columntba76 = MyBase.Columns("tba76")
            Me.columntba77 = MyBase.Columns("tba77")
            Me.columntba78 = MyBase.Columns("tba78")
            Me.columntba79 = MyBase.Columns("tba79")
            Me.columntba80 = MyBase.Columns("tba80")
            Me.columntba81 = MyBase.Columns("tba81")
            Me.columntba82 = MyBase.Columns("tba82")
            Me.columntba83 = MyBase.Columns("tba83")
            Me.columntba84 = MyBase.Columns("tba84")
            Me.columntba85 = MyBase.Columns("tba85")
            Me.columntba86 = MyBase.Columns("tba86")
            Me.columntba87 = MyBase.Columns("tba87")
            Me.columntba88 = MyBase.Columns("tba88")
            Me.columntba89 = MyBase.Columns("tba89")
            Me.columntba90 = MyBase.Columns("tba90")
            Me.columntba91 = MyBase.Columns("tba91")
            Me.columntba92 = MyBase.Columns("tba92")
            Me.columntba93 = MyBase.Columns("tba93")
            Me.columntba94 = MyBase.Columns("tba94")
            Me.columntba95 = MyBase.Columns("tba95")
            Me.columntba96 = MyBase.Columns("tba96")
            Me.columntba97 = MyBase.Columns("tba97")
            Me.columntba98 = MyBase.Columns("tba98")
            Me.columntba99 = MyBase.Columns("tba99")
            Me.columntba100 = MyBase.Columns("tba100")
        End Sub
        
    End Class
    
End Class
