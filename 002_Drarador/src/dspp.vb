' Defines a strongly typed table and row inside the dspp DataSet, so callers read and write table
' caltevik through named properties instead of raw column indexers. The table builds every row
' itself, and each row's constructor keeps a reference to its owning table, whose column objects
' the serial and jalronor properties then use on every read and write. Row events from the base
' DataTable are re-raised as typed caltevik events after the untyped ones, and only while a
' handler is attached. The shared GetTypedTableSchema describes the table for XML schema export
' and adds the DataSet's own schema to the given schema set unless its byte comparison finds a
' matching schema already there.
Partial Class dspp
    Inherits Global.System.Data.DataSet
    
    Partial Public Class caltevikDataTable
        Inherits Global.System.Data.TypedTableBase(Of caltevikRow)
        
        ''' <summary>
        ''' Every row this table creates is built here, so all its rows are caltevikRow; the casts in
        ''' the event methods and in the row constructor rely on that.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' The builder is handed on unchanged; the caltevikRow constructor casts its Table back
            ' to caltevikDataTable, and that cast only succeeds because the builder came from this
            ' table.
            Return New caltevikRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the row class to the base DataTable, which uses it when it needs typed row
        ''' arrays; it must name the same class that NewRowFromBuilder creates, or those arrays
        ''' could not hold the rows this table builds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(caltevikRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call comes first, so handlers of the untyped RowChanged event run before
            ' any caltevikRowChanged handler sees the same change.
            MyBase.OnRowChanged(e)
            ' caltevikRowChangedEvent is the hidden field behind the event and is Nothing while no
            ' handler is attached, so no event argument is built then.
            If (Not (Me.caltevikRowChangedEvent) Is Nothing) Then
                ' The cast holds because this table creates every row as caltevikRow.
                RaiseEvent caltevikRowChanged(Me, New caltevikRowChangeEvent(CType(e.Row,caltevikRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before a change is accepted into the row, with the same order as OnRowChanged:
        ''' untyped RowChanging handlers first, then the typed event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' The check skips building a caltevikRowChangeEvent when nobody listens to
            ' caltevikRowChanging.
            If (Not (Me.caltevikRowChangingEvent) Is Nothing) Then
                ' The cast holds for the same reason as in OnRowChanged, because every row of this
                ' table is a caltevikRow.
                RaiseEvent caltevikRowChanging(Me, New caltevikRowChangeEvent(CType(e.Row,caltevikRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Fires after the row has been marked deleted. A handler that reads a jalronor or serial
        ''' property here reads the current version of a deleted row, which DataRow refuses with
        ''' DeletedRowInaccessibleException, so handlers should only use the row reference or its
        ''' Original version.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' The typed event is raised only when at least one handler is attached; otherwise the
            ' base event alone has run.
            If (Not (Me.caltevikRowDeletedEvent) Is Nothing) Then
                RaiseEvent caltevikRowDeleted(Me, New caltevikRowChangeEvent(CType(e.Row,caltevikRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Fires before the deletion takes effect, so handlers of caltevikRowDeleting can still
        ''' read the row's current values through the typed properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Same pattern as the other event methods: base event first, typed event only when the
            ' hidden event field is not Nothing.
            If (Not (Me.caltevikRowDeletingEvent) Is Nothing) Then
                RaiseEvent caltevikRowDeleting(Me, New caltevikRowChangeEvent(CType(e.Row,caltevikRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row from the table outright rather than marking it for deletion.
        ''' DataRowCollection.Remove behaves like Delete followed by AcceptChanges for that row, so
        ''' no deleted row remains behind for a later update to send.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemovecaltevikRow(ByVal row As caltevikRow)
            ' The deleting and deleted events above still fire during this call, so typed handlers
            ' see the removal too.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds the XML schema type that stands for this table when it is exported. Each call
        ''' returns a new complex type holding a sequence of two wildcard elements and two fixed
        ''' attributes, and as a side effect makes sure the DataSet's schema is present in xs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh dspp serves only as the source of the namespace and the serializable schema;
            ' none of its data is read.
            Dim ds As dspp = New dspp()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard accepts elements from the XML Schema namespace, which is where an
            ' inline schema would sit.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' MinOccurs 0 with MaxOccurs Decimal.MaxValue makes this wildcard optional and
            ' unbounded, so zero or many schema elements are allowed.
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates matched elements only when xs holds a schema for them, and
            ' lets the rest pass.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The second wildcard admits the diffgram namespace, in which DataSet row data and row
            ' states are written.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 with MaxOccurs left at its default of 1 requires exactly one element
            ' here, unlike the open-ended first wildcard.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' A fixed attribute carrying the DataSet's namespace, so a reader of the exported
            ' schema can tie this type back to dspp.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' A fixed attribute naming the typed table class, so the exported type records which
            ' table it stands for.
            attribute2.FixedValue = "caltevikDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The DataSet schema taken here is both the one compared below and the one added to xs
            ' when no match is found.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Comparison is needed only when xs already holds schemas for the same target
            ' namespace; otherwise the schema is added directly at the end.
            If xs.Contains(dsSchema.TargetNamespace) Then
                ' s1 holds this DataSet's schema serialized once; s2 is reused for each candidate
                ' already in xs.
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' Written once, before the loop, because this side of the comparison does not
                    ' change between candidates.
                    dsSchema.Write(s1)
                    ' Only schemas in xs that share dsSchema's target namespace are visited.
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 clears the previous candidate's bytes, so a shorter
                        ' candidate cannot keep trailing bytes from a longer one.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Streams of different lengths cannot be byte-equal, so the byte walk is
                        ' skipped for them. Example: s1 of 500 bytes against a candidate of 480
                        ' goes straight to the next candidate.
                        If (s1.Length = s2.Length) Then
                            ' Both writes left their stream positioned at the end, so both are
                            ' rewound before reading.
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Each pass reads one byte from each stream and stops either when s1
                            ' runs out or when the pair differs. Example with 4-byte streams:
                            ' equal bytes give four passes ending at position 4; a difference in
                            ' the second byte stops the loop at position 2.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match: the schema is taken to be
                            ' in xs already, so the type is returned without adding dsSchema
                            ' again. With the mismatch at position 2 above, 2 is not 4 and the
                            ' next candidate is tried.
                            If (s1.Position = s1.Length) Then
                                ' Returning from inside the Try still runs the Finally block, so
                                ' both streams are closed on this path too.
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both memory streams on every exit: after a match,
                    ' after the loop ends without one, or when a Write call throws.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when xs had no schema for the target namespace or when none of its schemas
            ' matched; only then is the DataSet schema added.
            xs.Add(dsSchema)
            ' The same complex type is returned on both paths; only whether xs grew differs.
            Return type
        End Function
        
        
        Private Sub caltevikDataTable_caltevikRowChanging(ByVal sender As Object, ByVal e As caltevikRowChangeEvent)
            
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class caltevikRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Friend keeps row creation inside this assembly, where it goes through the table's
        ''' NewRowFromBuilder; callers elsewhere obtain rows from the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base constructor runs first because it attaches the row to its table; Me.Table
            ' is not usable until then.
            MyBase.New(rb)
            ' The table is cast and stored once so that each property can reach its column object
            ' without casting or looking up a column by name on every access.
            Me.tablecaltevik = CType(Me.Table,caltevikDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property serial() As Integer
            Get
                ' Unlike the jalronor getters there is no Try here: a DBNull in serial surfaces as
                ' a plain InvalidCastException, not as StrongTypingException.
                Return CType(Me(Me.tablecaltevik.serialColumn),Integer)
            End Get
            Set
                ' The Integer is boxed into the row indexer; outside BeginEdit this raises the
                ' column and row change events, which reach OnRowChanging and OnRowChanged above.
                Me(Me.tablecaltevik.serialColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' First of thirty text columns, jalronor1 to jalronor30, all built the same way: read
        ''' through a cast that reports failure as StrongTypingException, written straight through
        ''' the indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor1() As String
            Get
                Try 
                    ' Only a real String passes the cast; an empty string is a valid value and
                    ' comes back normally.
                    Return CType(Me(Me.tablecaltevik.jalronor1Column),String)
                Catch e As Global.System.InvalidCastException
                    ' The original InvalidCastException is kept as the inner exception, so the
                    ' failed cast stays visible to whoever catches this one.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor1' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes through the row indexer, so the same change events fire here as in the
                ' serial setter.
                Me(Me.tablecaltevik.jalronor1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same read and write rules as jalronor1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor2() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor2' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor3() As String
            Get
                Try 
                    ' The column object is read from the table reference cached in the constructor
                    ' rather than looked up by name.
                    Return CType(Me(Me.tablecaltevik.jalronor3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor3' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor4() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor4Column),String)
                Catch e As Global.System.InvalidCastException
                    ' Only InvalidCastException is translated; any other exception from the
                    ' indexer passes through unchanged.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor4' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor5() As String
            Get
                Try 
                    ' Reading a deleted row throws DeletedRowInaccessibleException from the
                    ' indexer, which this Catch does not handle, so it reaches the caller as is.
                    Return CType(Me(Me.tablecaltevik.jalronor5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor5' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                ' Inside BeginEdit the row events for this write wait until EndEdit; outside it
                ' they fire on this assignment.
                Me(Me.tablecaltevik.jalronor5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor6() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor6' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor7() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor7Column),String)
                Catch e As Global.System.InvalidCastException
                    ' The column and table names in the message are fixed text; a renamed column
                    ' would need its message changed here as well.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor7' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor8() As String
            Get
                Try 
                    ' There is no null test before the cast; a caller that must tell DBNull apart
                    ' without an exception can ask DataRow.IsNull with this column first.
                    Return CType(Me(Me.tablecaltevik.jalronor8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor8' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor9() As String
            Get
                Try 
                    ' Like every jalronor getter, this returns the row's current version of the
                    ' value; other versions are only reachable through the untyped indexer.
                    Return CType(Me(Me.tablecaltevik.jalronor9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor9' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor9Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same read and write rules as jalronor1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor10() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor10' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                ' Each setter writes one column at a time, so setting several properties outside
                ' BeginEdit raises one set of change events per property.
                Me(Me.tablecaltevik.jalronor10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor11() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor11' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor12() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor12' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor13() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor13' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor14() As String
            Get
                Try 
                    ' The Try covers only the indexer read and the cast, so the exception can only
                    ' come from that one step.
                    Return CType(Me(Me.tablecaltevik.jalronor14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor14' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor15() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor15' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor16() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor16' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                ' Nothing is not checked before the write; whatever the indexer does with it
                ' applies here unchanged.
                Me(Me.tablecaltevik.jalronor16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor17() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor17' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor18() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor18' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor19() As String
            Get
                Try 
                    ' Same read path as the others: cached table, column object, indexer, then
                    ' cast to String.
                    Return CType(Me(Me.tablecaltevik.jalronor19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor19' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor20() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor20' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor21() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor21Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor21' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor22() As String
            Get
                Try 
                    ' The getter is the only place a DBNull becomes StrongTypingException; setters
                    ' report their own failures from the indexer directly.
                    Return CType(Me(Me.tablecaltevik.jalronor22Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor22' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor23() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor23Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor23' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor24() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor24Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor24' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor25() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor25Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor25' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor26() As String
            Get
                Try 
                    ' The column object comes from tablecaltevik, so a row whose constructor has
                    ' not run cannot reach this code.
                    Return CType(Me(Me.tablecaltevik.jalronor26Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor26' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor27() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor27Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor27' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor28() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor28Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor28' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor29() As String
            Get
                Try 
                    ' A failed cast here leaves the row untouched; the getter only reads.
                    Return CType(Me(Me.tablecaltevik.jalronor29Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor29' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecaltevik.jalronor29Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last of the thirty text columns; same read and write rules as jalronor1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property jalronor30() As String
            Get
                Try 
                    Return CType(Me(Me.tablecaltevik.jalronor30Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jalronor30' in table 'caltevik' is DBNull.", e)
                End Try
            End Get
            Set
                ' As with every setter, an accepted write marks an unchanged row as modified until
                ' AcceptChanges is called.
                Me(Me.tablecaltevik.jalronor30Column) = value
            End Set
        End Property
        
    End Class
    
End Class
