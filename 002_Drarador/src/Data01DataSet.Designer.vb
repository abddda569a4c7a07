Option Strict Off
Option Explicit On

''' <summary>
''' The hamzat table (serial plus the text columns hamzat1 to hamzat50) that Data01DataSetTableAdapters.hamzatTableAdapter fills and saves.
''' </summary>
Partial Public Class Data01DataSet
    Inherits Global.System.Data.DataSet

    Private tablehamzat As hamzatDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Data01DataSet"
        Me.tablehamzat = New hamzatDataTable()
        MyBase.Tables.Add(Me.tablehamzat)
    End Sub

    Public ReadOnly Property hamzat() As hamzatDataTable
        Get
            Return Me.tablehamzat
        End Get
    End Property

    ''' <summary>
    ''' serial is the identity key, counting down from -1 for rows added here, as in the sibling
    ''' typed tables.
    ''' </summary>
    Partial Public Class hamzatDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("hamzat")
            Dim serial As Global.System.Data.DataColumn = Me.Columns.Add("serial", GetType(Integer))
            serial.AutoIncrement = True
            serial.AutoIncrementSeed = -1
            serial.AutoIncrementStep = -1
            Me.PrimaryKey = New Global.System.Data.DataColumn() {serial}
            For i As Integer = 1 To 50
                Me.Columns.Add("hamzat" & i, GetType(String))
            Next
        End Sub
    End Class
End Class
