Option Strict Off
Option Explicit On
'''<summary>
'''The dspp_caltevik data set shell: its constructor, the caltevik table property, and the row change event
'''types that the table pieces raise. The table's columns, rows and schema are in the other dspp_caltevik pieces.
'''</summary>
<Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dspp_caltevik
    Inherits Global.System.Data.DataSet
    
    Private tablecaltevik As caltevikDataTable
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public ReadOnly Property caltevik() As caltevikDataTable
        Get
            Return Me.tablecaltevik
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dspp_caltevik = CType(MyBase.Clone,dspp_caltevik)
        cln.InitVars
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Sub InitVars()
        Me.tablecaltevik = CType(MyBase.Tables("caltevik"),caltevikDataTable)
        If (Not (Me.tablecaltevik) Is Nothing) Then
            Me.tablecaltevik.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dspp_caltevik"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablecaltevik = New caltevikDataTable()
        MyBase.Tables.Add(Me.tablecaltevik)
    End Sub
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub caltevikRowChangeEventHandler(ByVal sender As Object, ByVal e As caltevikRowChangeEvent)
    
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "caltevik"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property serialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnserial
            End Get
        End Property
        
        Public ReadOnly Property hamza1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza1
            End Get
        End Property
        
        Public ReadOnly Property hamza2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza2
            End Get
        End Property
        
        Public ReadOnly Property hamza3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza3
            End Get
        End Property
        
        Public ReadOnly Property hamza4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza4
            End Get
        End Property
        
        Public ReadOnly Property hamza5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza5
            End Get
        End Property
        
        Public ReadOnly Property hamza6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza6
            End Get
        End Property
        
        Public ReadOnly Property hamza7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza7
            End Get
        End Property
        
        Public ReadOnly Property hamza8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza8
            End Get
        End Property
        
        Public ReadOnly Property hamza9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza9
            End Get
        End Property
        
        Public ReadOnly Property hamza10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza10
            End Get
        End Property
        
        Public ReadOnly Property hamza11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza11
            End Get
        End Property
        
        Public ReadOnly Property hamza12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza12
            End Get
        End Property
        
        Public ReadOnly Property hamza13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza13
            End Get
        End Property
        
        Public ReadOnly Property hamza14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza14
            End Get
        End Property
        
        Public ReadOnly Property hamza15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza15
            End Get
        End Property
        
        Public ReadOnly Property hamza16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza16
            End Get
        End Property
        
        Public ReadOnly Property hamza17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza17
            End Get
        End Property
        
        Public ReadOnly Property hamza18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza18
            End Get
        End Property
        
        Public ReadOnly Property hamza19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza19
            End Get
        End Property
        
        Public ReadOnly Property hamza20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza20
            End Get
        End Property
        
        Public ReadOnly Property hamza21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza21
            End Get
        End Property
        
        Public ReadOnly Property hamza22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza22
            End Get
        End Property
        
        Public ReadOnly Property hamza23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza23
            End Get
        End Property
        
        Public ReadOnly Property hamza24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza24
            End Get
        End Property
        
        Public ReadOnly Property hamza25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza25
            End Get
        End Property
        
        Public ReadOnly Property hamza26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza26
            End Get
        End Property
        
        Public ReadOnly Property hamza27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza27
            End Get
        End Property
        
        Public ReadOnly Property hamza28Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza28
            End Get
        End Property
        
        Public ReadOnly Property hamza29Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza29
            End Get
        End Property
        
        Public ReadOnly Property hamza30Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza30
            End Get
        End Property
        
        Public ReadOnly Property hamza31Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza31
            End Get
        End Property
        
        Public ReadOnly Property hamza32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza32
            End Get
        End Property
        
        Public ReadOnly Property hamza33Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza33
            End Get
        End Property
        
        Public ReadOnly Property hamza34Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza34
            End Get
        End Property
        
        Public ReadOnly Property hamza35Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza35
            End Get
        End Property
        
        Public ReadOnly Property hamza36Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza36
            End Get
        End Property
        
        Public ReadOnly Property hamza37Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza37
            End Get
        End Property
        
        Public ReadOnly Property hamza38Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza38
            End Get
        End Property
        
        Public ReadOnly Property hamza39Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza39
            End Get
        End Property
        
        Public ReadOnly Property hamza40Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza40
            End Get
        End Property
        
        Public ReadOnly Property hamza41Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza41
            End Get
        End Property
        
        Public ReadOnly Property hamza42Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza42
            End Get
        End Property
        
        Public ReadOnly Property hamza43Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza43
            End Get
        End Property
        
        Public ReadOnly Property hamza44Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza44
            End Get
        End Property
        
        Public ReadOnly Property hamza45Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza45
            End Get
        End Property
        
        Public ReadOnly Property hamza46Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza46
            End Get
        End Property
        
        Public ReadOnly Property hamza47Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza47
            End Get
        End Property
        
        Public ReadOnly Property hamza48Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza48
            End Get
        End Property
        
        Public ReadOnly Property hamza49Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza49
            End Get
        End Property
        
        Public ReadOnly Property hamza50Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza50
            End Get
        End Property
        
        Public ReadOnly Property tba1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba1
            End Get
        End Property
        
        Public ReadOnly Property tba2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba2
            End Get
        End Property
        
        Public ReadOnly Property tba3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba3
            End Get
        End Property
        
        Public ReadOnly Property tba4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba4
            End Get
        End Property
        
        Public ReadOnly Property tba5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba5
            End Get
        End Property
        
        Public ReadOnly Property tba6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba6
            End Get
        End Property
        
        Public ReadOnly Property tba7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba7
            End Get
        End Property
        
        Public ReadOnly Property tba8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba8
            End Get
        End Property
        
        Public ReadOnly Property tba9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba9
            End Get
        End Property
        
        Public ReadOnly Property tba10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba10
            End Get
        End Property
        
        Public ReadOnly Property tba11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba11
            End Get
        End Property
        
        Public ReadOnly Property tba12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba12
            End Get
        End Property
        
        Public ReadOnly Property tba13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba13
            End Get
        End Property
        
        Public ReadOnly Property tba14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba14
            End Get
        End Property
        
        Public ReadOnly Property tba15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba15
            End Get
        End Property
        
        Public ReadOnly Property tba16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba16
            End Get
        End Property
        
        Public ReadOnly Property tba17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba17
            End Get
        End Property
        
        Public ReadOnly Property tba18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba18
            End Get
        End Property
        
        Public ReadOnly Property tba19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba19
            End Get
        End Property
        
        Public ReadOnly Property tba20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba20
            End Get
        End Property
        
        Public ReadOnly Property tba21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba21
            End Get
        End Property
        
        Public ReadOnly Property tba22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba22
            End Get
        End Property
        
        Public ReadOnly Property tba23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba23
            End Get
        End Property
        
        Public ReadOnly Property tba24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba24
            End Get
        End Property
        
        Public ReadOnly Property tba25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba25
            End Get
        End Property
        
        Public ReadOnly Property tba26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba26
            End Get
        End Property
        
        Public ReadOnly Property tba27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba27
            End Get
        End Property
        
        Public ReadOnly Property tba28Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba28
            End Get
        End Property
        
        Public ReadOnly Property tba29Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba29
            End Get
        End Property
        
        Public ReadOnly Property tba30Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba30
            End Get
        End Property
        
        Public ReadOnly Property tba31Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba31
            End Get
        End Property
        
        Public ReadOnly Property tba32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba32
            End Get
        End Property
        
        Public ReadOnly Property tba33Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba33
            End Get
        End Property
        
        Public ReadOnly Property tba34Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba34
            End Get
        End Property
        
        Public ReadOnly Property tba35Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba35
            End Get
        End Property
        
        Public ReadOnly Property tba36Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba36
            End Get
        End Property
        
        Public ReadOnly Property tba37Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba37
            End Get
        End Property
        
        Public ReadOnly Property tba38Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba38
            End Get
        End Property
        
        Public ReadOnly Property tba39Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba39
            End Get
        End Property
        
        Public ReadOnly Property tba40Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba40
            End Get
        End Property
        
        Public ReadOnly Property tba41Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba41
            End Get
        End Property
        
        Public ReadOnly Property tba42Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba42
            End Get
        End Property
        
        Public ReadOnly Property tba43Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba43
            End Get
        End Property
        
        Public ReadOnly Property tba44Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba44
            End Get
        End Property
        
        Public ReadOnly Property tba45Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba45
            End Get
        End Property
        
        Public ReadOnly Property tba46Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba46
            End Get
        End Property
        
        Public ReadOnly Property tba47Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba47
            End Get
        End Property
        
        Public ReadOnly Property tba48Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba48
            End Get
        End Property
        
        Public ReadOnly Property tba49Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba49
            End Get
        End Property
        
        Public ReadOnly Property tba50Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba50
            End Get
        End Property
        
        Public Event caltevikRowChanging As caltevikRowChangeEventHandler
        
        Public Event caltevikRowChanged As caltevikRowChangeEventHandler
        
        Public Event caltevikRowDeleting As caltevikRowChangeEventHandler
        
        Public Event caltevikRowDeleted As caltevikRowChangeEventHandler
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Class caltevikRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As caltevikRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As caltevikRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As caltevikRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
