' Stands in for DevComponents DotNetBar editors (namespaces DevComponents.Editors and DevComponents.Editors.DateTimeAdv),
' written from the program's callers.

Namespace DevComponents.Editors

    ' An entry of a ComboBoxEx list; the list shows its Text.
    Public Class ComboItem
        Public Property Text As String = ""
        Public Property FontStyle As FontStyle

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

End Namespace

Namespace DevComponents.Editors.DateTimeAdv

    Public Class MonthCalendarAdv
        Inherits MonthCalendar

        ' The month shown.
        Public Property DisplayMonth As Date
            Get
                Return SelectionStart
            End Get
            Set(v As Date)
                SetDate(v)
            End Set
        End Property
    End Class

End Namespace
