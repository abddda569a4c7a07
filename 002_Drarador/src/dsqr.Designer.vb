Option Strict Off
Option Explicit On

''' <summary>
''' The invoice QR pictures (drarador_phqr: serial, photo, taa01 to taa03, taa03 being the print key) that Form76 hands to its report as "dsqr".
''' </summary>
Partial Public Class dsqr
    Inherits Global.System.Data.DataSet

    Private tabledrarador_phqr As drarador_phqrDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsqr"
        Me.tabledrarador_phqr = New drarador_phqrDataTable()
        MyBase.Tables.Add(Me.tabledrarador_phqr)
    End Sub

    Public ReadOnly Property drarador_phqr() As drarador_phqrDataTable
        Get
            Return Me.tabledrarador_phqr
        End Get
    End Property

    ''' <summary>
    ''' serial is the identity key, counting down from -1 for rows added here, as in the sibling
    ''' typed tables.
    ''' </summary>
    Partial Public Class drarador_phqrDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("drarador_phqr")
            Dim serial As Global.System.Data.DataColumn = Me.Columns.Add("serial", GetType(Integer))
            serial.AutoIncrement = True
            serial.AutoIncrementSeed = -1
            serial.AutoIncrementStep = -1
            Me.PrimaryKey = New Global.System.Data.DataColumn() {serial}
            Me.Columns.Add("photo", GetType(Byte()))
            Me.Columns.Add("taa01", GetType(String))
            Me.Columns.Add("taa02", GetType(String))
            Me.Columns.Add("taa03", GetType(String))
        End Sub
    End Class
End Class
