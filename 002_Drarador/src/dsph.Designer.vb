Option Strict Off
Option Explicit On

''' <summary>
''' The report pictures (hamzaphp: serial, photo) that Form76 hands to its report as "dsph".
''' </summary>
Partial Public Class dsph
    Inherits Global.System.Data.DataSet

    Private tablehamzaphp As hamzaphpDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsph"
        Me.tablehamzaphp = New hamzaphpDataTable()
        MyBase.Tables.Add(Me.tablehamzaphp)
    End Sub

    Public ReadOnly Property hamzaphp() As hamzaphpDataTable
        Get
            Return Me.tablehamzaphp
        End Get
    End Property

    ''' <summary>
    ''' serial is the identity key, counting down from -1 for rows added here, as in the sibling
    ''' typed tables.
    ''' </summary>
    Partial Public Class hamzaphpDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("hamzaphp")
            Dim serial As Global.System.Data.DataColumn = Me.Columns.Add("serial", GetType(Integer))
            serial.AutoIncrement = True
            serial.AutoIncrementSeed = -1
            serial.AutoIncrementStep = -1
            Me.PrimaryKey = New Global.System.Data.DataColumn() {serial}
            Me.Columns.Add("photo", GetType(Byte()))
        End Sub
    End Class
End Class
