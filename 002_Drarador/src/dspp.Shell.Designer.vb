Option Strict Off
Option Explicit On
'''<summary>
'''The dspp data set shell: its constructor, the caltevik table property, and the row change event
'''types that the table pieces raise. The table's columns, rows and schema are in the other dspp pieces.
'''</summary>
<Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dspp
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
        Dim cln As dspp = CType(MyBase.Clone,dspp)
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
        Me.DataSetName = "dspp"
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
        
        Public ReadOnly Property tba51Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba51
            End Get
        End Property
        
        Public ReadOnly Property tba52Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba52
            End Get
        End Property
        
        Public ReadOnly Property tba53Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba53
            End Get
        End Property
        
        Public ReadOnly Property tba54Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba54
            End Get
        End Property
        
        Public ReadOnly Property tba55Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba55
            End Get
        End Property
        
        Public ReadOnly Property tba56Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba56
            End Get
        End Property
        
        Public ReadOnly Property tba57Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba57
            End Get
        End Property
        
        Public ReadOnly Property tba58Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba58
            End Get
        End Property
        
        Public ReadOnly Property tba59Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba59
            End Get
        End Property
        
        Public ReadOnly Property tba60Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba60
            End Get
        End Property
        
        Public ReadOnly Property tba61Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba61
            End Get
        End Property
        
        Public ReadOnly Property tba62Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba62
            End Get
        End Property
        
        Public ReadOnly Property tba63Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba63
            End Get
        End Property
        
        Public ReadOnly Property tba64Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba64
            End Get
        End Property
        
        Public ReadOnly Property tba65Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba65
            End Get
        End Property
        
        Public ReadOnly Property tba66Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba66
            End Get
        End Property
        
        Public ReadOnly Property tba67Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba67
            End Get
        End Property
        
        Public ReadOnly Property tba68Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba68
            End Get
        End Property
        
        Public ReadOnly Property tba69Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba69
            End Get
        End Property
        
        Public ReadOnly Property tba70Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba70
            End Get
        End Property
        
        Public ReadOnly Property tba71Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba71
            End Get
        End Property
        
        Public ReadOnly Property tba72Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba72
            End Get
        End Property
        
        Public ReadOnly Property tba73Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba73
            End Get
        End Property
        
        Public ReadOnly Property tba74Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba74
            End Get
        End Property
        
        Public ReadOnly Property tba75Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba75
            End Get
        End Property
        
        Public ReadOnly Property tba76Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba76
            End Get
        End Property
        
        Public ReadOnly Property tba77Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba77
            End Get
        End Property
        
        Public ReadOnly Property tba78Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba78
            End Get
        End Property
        
        Public ReadOnly Property tba79Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba79
            End Get
        End Property
        
        Public ReadOnly Property tba80Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba80
            End Get
        End Property
        
        Public ReadOnly Property tba81Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba81
            End Get
        End Property
        
        Public ReadOnly Property tba82Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba82
            End Get
        End Property
        
        Public ReadOnly Property tba83Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba83
            End Get
        End Property
        
        Public ReadOnly Property tba84Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba84
            End Get
        End Property
        
        Public ReadOnly Property tba85Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba85
            End Get
        End Property
        
        Public ReadOnly Property tba86Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba86
            End Get
        End Property
        
        Public ReadOnly Property tba87Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba87
            End Get
        End Property
        
        Public ReadOnly Property tba88Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba88
            End Get
        End Property
        
        Public ReadOnly Property tba89Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba89
            End Get
        End Property
        
        Public ReadOnly Property tba90Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba90
            End Get
        End Property
        
        Public ReadOnly Property tba91Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba91
            End Get
        End Property
        
        Public ReadOnly Property tba92Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba92
            End Get
        End Property
        
        Public ReadOnly Property tba93Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba93
            End Get
        End Property
        
        Public ReadOnly Property tba94Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba94
            End Get
        End Property
        
        Public ReadOnly Property tba95Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba95
            End Get
        End Property
        
        Public ReadOnly Property tba96Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntba96
            End Get
        End Property
        
        Public ReadOnly Property jalronor1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza1
            End Get
        End Property
        
        Public ReadOnly Property jalronor2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza2
            End Get
        End Property
        
        Public ReadOnly Property jalronor3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza3
            End Get
        End Property
        
        Public ReadOnly Property jalronor4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza4
            End Get
        End Property
        
        Public ReadOnly Property jalronor5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza5
            End Get
        End Property
        
        Public ReadOnly Property jalronor6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza6
            End Get
        End Property
        
        Public ReadOnly Property jalronor7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza7
            End Get
        End Property
        
        Public ReadOnly Property jalronor8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza8
            End Get
        End Property
        
        Public ReadOnly Property jalronor9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza9
            End Get
        End Property
        
        Public ReadOnly Property jalronor10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza10
            End Get
        End Property
        
        Public ReadOnly Property jalronor11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza11
            End Get
        End Property
        
        Public ReadOnly Property jalronor12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza12
            End Get
        End Property
        
        Public ReadOnly Property jalronor13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza13
            End Get
        End Property
        
        Public ReadOnly Property jalronor14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza14
            End Get
        End Property
        
        Public ReadOnly Property jalronor15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza15
            End Get
        End Property
        
        Public ReadOnly Property jalronor16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza16
            End Get
        End Property
        
        Public ReadOnly Property jalronor17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza17
            End Get
        End Property
        
        Public ReadOnly Property jalronor18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza18
            End Get
        End Property
        
        Public ReadOnly Property jalronor19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza19
            End Get
        End Property
        
        Public ReadOnly Property jalronor20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza20
            End Get
        End Property
        
        Public ReadOnly Property jalronor21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza21
            End Get
        End Property
        
        Public ReadOnly Property jalronor22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza22
            End Get
        End Property
        
        Public ReadOnly Property jalronor23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza23
            End Get
        End Property
        
        Public ReadOnly Property jalronor24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza24
            End Get
        End Property
        
        Public ReadOnly Property jalronor25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza25
            End Get
        End Property
        
        Public ReadOnly Property jalronor26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza26
            End Get
        End Property
        
        Public ReadOnly Property jalronor27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza27
            End Get
        End Property
        
        Public ReadOnly Property jalronor28Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza28
            End Get
        End Property
        
        Public ReadOnly Property jalronor29Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza29
            End Get
        End Property
        
        Public ReadOnly Property jalronor30Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhamza30
            End Get
        End Property
        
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
