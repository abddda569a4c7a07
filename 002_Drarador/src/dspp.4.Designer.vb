Option Strict Off
Option Explicit On

Partial Public Class dspp
    Inherits Global.System.Data.DataSet
    
    Partial Public Class caltevikRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba21() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba21Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba21' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba22() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba22Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba22' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba23() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba23Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba23' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba24() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba24Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba24' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba25() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba25Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba25' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba26() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba26Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba26' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba27() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba27Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba27' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba28() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba28Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba28' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba29() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba29Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba29' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba29Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba30() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba30Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba30' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba30Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba31() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba31Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba31' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba31Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba32() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba32Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba32' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba32Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba33() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba33Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba33' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba33Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba34() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba34Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba34' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba35() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba35Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba35' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba35Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba36() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba36Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba36' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba36Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba37() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba37Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba37' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba37Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba38() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba38Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba38' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba38Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba39() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba39Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba39' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba39Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba40() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba40Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba40' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba40Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba41() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba41Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba41' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba41Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba42() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba42Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba42' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba42Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba43() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba43Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba43' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba43Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba44() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba44Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba44' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba44Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba45() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba45Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba45' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba45Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba46() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba46Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba46' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba46Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba47() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba47Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba47' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba47Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba48() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba48Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba48' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba48Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba49() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba49Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba49' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba49Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba50() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba50Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba50' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba50Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba51() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba51Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba51' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba51Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba52() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba52Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba52' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba52Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba53() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba53Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba53' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba53Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba54() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba54Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba54' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba54Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba55() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba55Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba55' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba55Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba56() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba56Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba56' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba56Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba57() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba57Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba57' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba57Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba58() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba58Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba58' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba58Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba59() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba59Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba59' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba59Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba60() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba60Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba60' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba60Column) = value
            End Set
        End Property
        
    End Class
    
End Class
