Option Strict Off
Option Explicit On

Namespace dsphTableAdapters

    ''' <summary>
    ''' Reads hamzaphp rows into dsph.hamzaphp. Form76 sets Connection (and may replace the text and
    ''' parameters of SelectCommand(0)) before it calls Fill.
    ''' </summary>
    Partial Public Class hamzaphpTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        Private _clearBeforeFill As Boolean

        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub

        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
                End If
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me._connection = New Global.System.Data.SqlClient.SqlConnection(Global.Drarador.Module1.CSUD)
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                For Each cmd As Global.System.Data.SqlClient.SqlCommand In Me.SelectCommand
                    cmd.Connection = value
                Next
            End Set
        End Property

        Friend ReadOnly Property SelectCommand() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
                    Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand("SELECT serial, photo FROM hamzaphp", Me.Connection)
                End If
                Return Me._commandCollection
            End Get
        End Property

        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property

        Public Overloads Overridable Function Fill(ByVal dataTable As dsph.hamzaphpDataTable) As Integer
            Me.Adapter.SelectCommand = Me.SelectCommand(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Return Me.Adapter.Fill(dataTable)
        End Function
    End Class
End Namespace
