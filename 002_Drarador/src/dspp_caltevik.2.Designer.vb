Option Strict Off
Option Explicit On

Partial Public Class dspp_caltevik
    Inherits Global.System.Data.DataSet
    
    Partial Public Class caltevikDataTable
        Inherits Global.System.Data.TypedTableBase(Of caltevikRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dspp_caltevik = New dspp_caltevik()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "caltevikDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class caltevikRow
        Inherits Global.System.Data.DataRow
        
        Private tablecaltevik As caltevikDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablecaltevik = CType(Me.Table,caltevikDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property serial() As Integer
            Get
                Return CType(Me(Me.tablecaltevik.serialColumn),Integer)
            End Get
            Set
                Me(Me.tablecaltevik.serialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza1() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza1' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza2() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza2' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza3() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza3' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza4() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza4' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza5() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza5' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza6() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza6' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza7() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza7' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza8() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza8' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza9() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza9' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza10() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza10' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza11() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza11' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza12() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza12' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza13() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza13' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza14() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza14' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza15() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza15' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza16() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza16' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza17() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza17' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza18() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza18' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza19() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza19' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza20() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza20' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza21() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza21Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza21' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza22() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza22Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza22' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza23() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza23Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza23' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza24() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza24Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza24' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza25() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza25Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza25' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza26() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza26Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza26' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza27() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza27Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza27' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza28() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza28Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza28' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza29() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza29Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza29' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza29Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property hamza30() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.hamza30Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hamza30' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.hamza30Column) = value
            End Set
        End Property
        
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
        
    End Class
    
End Class
