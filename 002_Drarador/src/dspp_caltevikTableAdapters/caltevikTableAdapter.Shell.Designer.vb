Option Strict Off
Option Explicit On

Namespace dspp_caltevikTableAdapters
    
    '''<summary>
    '''The connection and commands of the caltevik adapter; its Insert, Update and Delete pieces fill in
    '''the parameters that InitAdapter builds here. Form76 sets Connection and the text and parameters of
    '''SelectCommand(0) before it calls Fill.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class caltevikTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        ''' <summary>
        ''' The data columns after serial, in the order of the Insert, Update and Delete parameters.
        ''' </summary>
        Private Shared ReadOnly dataColumns() As String = { _
            "hamza1",
            "hamza2",
            "hamza3",
            "hamza4",
            "hamza5",
            "hamza6",
            "hamza7",
            "hamza8",
            "hamza9",
            "hamza10",
            "hamza11",
            "hamza12",
            "hamza13",
            "hamza14",
            "hamza15",
            "hamza16",
            "hamza17",
            "hamza18",
            "hamza19",
            "hamza20",
            "hamza21",
            "hamza22",
            "hamza23",
            "hamza24",
            "hamza25",
            "hamza26",
            "hamza27",
            "hamza28",
            "hamza29",
            "hamza30",
            "hamza31",
            "hamza32",
            "hamza33",
            "hamza34",
            "hamza35",
            "hamza36",
            "hamza37",
            "hamza38",
            "hamza39",
            "hamza40",
            "hamza41",
            "hamza42",
            "hamza43",
            "hamza44",
            "hamza45",
            "hamza46",
            "hamza47",
            "hamza48",
            "hamza49",
            "hamza50",
            "tba1",
            "tba2",
            "tba3",
            "tba4",
            "tba5",
            "tba6",
            "tba7",
            "tba8",
            "tba9",
            "tba10",
            "tba11",
            "tba12",
            "tba13",
            "tba14",
            "tba15",
            "tba16",
            "tba17",
            "tba18",
            "tba19",
            "tba20",
            "tba21",
            "tba22",
            "tba23",
            "tba24",
            "tba25",
            "tba26",
            "tba27",
            "tba28",
            "tba29",
            "tba30",
            "tba31",
            "tba32",
            "tba33",
            "tba34",
            "tba35",
            "tba36",
            "tba37",
            "tba38",
            "tba39",
            "tba40",
            "tba41",
            "tba42",
            "tba43",
            "tba44",
            "tba45",
            "tba46",
            "tba47",
            "tba48",
            "tba49",
            "tba50"}
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                Me.Adapter.InsertCommand.Connection = value
                Me.Adapter.DeleteCommand.Connection = value
                Me.Adapter.UpdateCommand.Connection = value
                For Each cmd As Global.System.Data.SqlClient.SqlCommand In Me.CommandCollection
                    cmd.Connection = value
                Next
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        ''' <summary>
        ''' The select commands, open to the form that sets their text and parameters before Fill.
        ''' </summary>
        Friend ReadOnly Property SelectCommand() As Global.System.Data.SqlClient.SqlCommand()
            Get
                Return Me.CommandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        ''' <summary>
        ''' Builds the mapping and the three write commands. Update and Delete match a row on serial and
        ''' on every original value, with an IsNull flag per column (1 when the original was DBNull); the
        ''' last Update parameter is the new serial.
        ''' </summary>
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "caltevik"
            tableMapping.ColumnMappings.Add("serial", "serial")
            For Each c As String In dataColumns
                tableMapping.ColumnMappings.Add(c, c)
            Next
            Me._adapter.TableMappings.Add(tableMapping)
            Dim sets As New Global.System.Collections.Generic.List(Of String)
            Dim values As New Global.System.Collections.Generic.List(Of String)
            Dim conds As New Global.System.Collections.Generic.List(Of String)
            conds.Add("([serial] = @Original_serial)")
            For Each c As String In dataColumns
                sets.Add("[" & c & "] = @" & c)
                values.Add("@" & c)
                conds.Add("((@IsNull_" & c & " = 1 AND [" & c & "] IS NULL) OR ([" & c & "] = @Original_" & c & "))")
            Next
            Dim where As String = " WHERE (" & String.Join(" AND ", conds) & ")"
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[caltevik]" & where
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me.AddOriginals(Me._adapter.DeleteCommand)
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[caltevik] ([" & String.Join("], [", dataColumns) & "]) VALUES (" & String.Join(", ", values) & ")"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me.AddCurrents(Me._adapter.InsertCommand)
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[caltevik] SET " & String.Join(", ", sets) & where
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me.AddCurrents(Me._adapter.UpdateCommand)
            Me.AddOriginals(Me._adapter.UpdateCommand)
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@serial", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "serial", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        Private Sub AddCurrents(ByVal cmd As Global.System.Data.SqlClient.SqlCommand)
            For Each c As String In dataColumns
                cmd.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@" & c, Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, c, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Next
        End Sub
        
        Private Sub AddOriginals(ByVal cmd As Global.System.Data.SqlClient.SqlCommand)
            cmd.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_serial", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "serial", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            For Each c As String In dataColumns
                cmd.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_" & c, Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, c, Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
                cmd.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_" & c, Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, c, Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Next
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.Drarador.My.MySettings.Default.dspp1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT serial, " & String.Join(", ", dataColumns) & " FROM dbo.caltevik"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dspp_caltevik.caltevikDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
    End Class
End Namespace
