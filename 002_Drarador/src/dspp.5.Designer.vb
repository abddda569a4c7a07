Option Strict Off
Option Explicit On

Partial Public Class dspp
    Inherits Global.System.Data.DataSet
    
    Partial Public Class caltevikRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba61() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba61Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba61' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba61Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba62() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba62Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba62' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba62Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba63() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba63Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba63' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba63Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba64() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba64Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba64' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba64Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba65() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba65Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba65' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba65Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba66() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba66Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba66' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba66Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba67() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba67Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba67' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba67Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba68() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba68Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba68' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba68Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba69() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba69Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba69' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba69Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba70() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba70Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba70' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba70Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba71() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba71Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba71' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba71Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba72() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba72Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba72' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba72Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba73() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba73Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba73' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba73Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba74() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba74Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba74' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba74Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba75() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba75Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba75' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba75Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba76() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba76Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba76' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba76Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba77() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba77Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba77' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba77Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba78() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba78Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba78' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba78Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba79() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba79Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba79' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba79Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba80() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba80Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba80' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba80Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba81() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba81Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba81' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba81Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba82() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba82Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba82' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba82Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba83() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba83Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba83' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba83Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba84() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba84Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba84' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba84Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba85() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba85Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba85' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba85Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba86() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba86Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba86' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba86Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba87() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba87Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba87' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba87Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba88() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba88Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba88' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba88Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba89() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba89Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba89' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba89Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba90() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba90Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba90' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba90Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba91() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba91Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba91' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba91Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba92() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba92Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba92' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba92Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba93() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba93Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba93' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba93Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba94() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba94Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba94' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba94Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba95() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba95Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba95' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba95Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba96() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba96Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba96' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba96Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba97() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba97Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba97' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba97Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba98() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba98Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba98' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba98Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba99() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba99Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba99' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba99Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba100() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba100Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba100' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba100Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function Ishamza1Null() As Boolean
            Return Me.IsNull(Me.tablecaltevik.hamza1Column)
        End Function
        
    End Class
    
End Class
