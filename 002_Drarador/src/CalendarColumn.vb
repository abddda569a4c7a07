Imports System.Windows.Forms

''' <summary>
''' Grid column whose cells are CalendarCell, so its values are dates edited through
''' CalendarEditingControl and shown as yyyy/MM/dd.
''' </summary>
Public Class CalendarColumn
    Inherits DataGridViewColumn

    Public Sub New()
        MyBase.New(New CalendarCell())
    End Sub

    ''' <summary>
    ''' Only a CalendarCell may serve as the template, so every new row gets the date cell.
    ''' </summary>
    Public Overrides Property CellTemplate() As DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As DataGridViewCell)
            If (value IsNot Nothing) AndAlso Not value.GetType().IsAssignableFrom(GetType(CalendarCell)) Then
                Throw New InvalidCastException("Must be a CalendarCell")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property

End Class
