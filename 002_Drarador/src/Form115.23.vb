' Part of a Windows Forms form that holds a button, declares a record-selected callback signature,
' and defines a private description of one database field with its display settings.
Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods attach to this button's events through Handles clauses.
    ''' </summary>
    Private WithEvents ButtonX11 As DevComponents.DotNetBar.ButtonX

#Region "Public Interface"

    ''' <summary>
    ''' Handlers receive a form identifier string and the record as a DataRowView, from which any
    ''' column can be read.
    ''' </summary>
    Public Delegate Sub RecordSelectedEventHandler(form_id As String, data_row_view As DataRowView)

#End Region

    ''' <summary>
    ''' Each instance pairs a database column name with its caption, delimiter, alignment, and flags
    ''' for selection and display use.
    ''' </summary>
    Private Class FieldInfo

        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public r As Integer
        Public FieldAlignment As HorizontalAlignment

        ''' <summary>
        ''' Every field is set here except r, which keeps the Integer default of zero.
        ''' </summary>
        Public Sub New(ByVal db_name As String, ByVal display_name As String, ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, ByVal field_alignment As HorizontalAlignment)
            Me.DbName = db_name
            Me.DisplayName = display_name
            Me.Delimiter = field_delimiter
            Me.IsSelectField = is_select_field
            Me.IsDisplayField = is_display_field
            Me.FieldAlignment = field_alignment
        End Sub

    End Class

End Class
