Option Strict Off
Option Explicit On

Partial Public Class dspp
    Inherits Global.System.Data.DataSet
    
    Partial Public Class caltevikRow
        Inherits Global.System.Data.DataRow
        
        Private tablecaltevik As caltevikDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza31() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza31Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza31' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza31Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza32() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza32Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza32' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza32Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza33() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza33Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza33' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza33Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza34() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza34Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza34' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza35() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza35Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza35' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza35Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza36() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza36Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza36' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza36Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza37() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza37Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza37' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza37Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza38() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza38Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza38' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza38Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza39() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza39Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza39' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza39Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza40() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza40Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza40' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza40Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza41() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza41Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza41' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza41Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza42() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza42Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza42' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza42Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza43() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza43Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza43' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza43Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza44() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza44Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza44' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza44Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza45() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza45Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza45' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza45Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza46() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza46Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza46' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza46Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza47() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza47Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza47' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza47Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza48() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza48Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza48' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza48Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza49() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza49Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza49' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza49Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza50() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza50Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza50' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza50Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba1() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba1' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba2() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba2' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba3() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba3' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba4() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba4' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba5() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba5' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba6() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba6' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba7() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba7' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba8() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba8' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba9() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba9' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba10() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba10' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba11() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba11' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba12() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba12' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba13() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba13' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba14() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba14' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba15() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba15' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba16() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba16' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba17() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba17' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba18() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba18' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba19() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba19' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property tba20() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.tba20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tba20' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.tba20Column) = value
            End Set
        End Property
        
    End Class
    
End Class
