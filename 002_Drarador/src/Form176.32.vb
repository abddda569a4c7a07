' Declares a nested record that pairs a database column with its display name, delimiter, select
' and display flags and alignment, and a delegate for reporting a chosen row with a form id.
Imports System.ComponentModel

Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    Partial Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public FieldAlignment As HorizontalAlignment

        ''' <summary>
        ''' Copies each argument unchecked into its field, so null or empty names and delimiters are
        ''' kept as given.
        ''' </summary>
        Sub New(db_name As String, display_name As String, field_delimiter As String, is_select_field As Boolean, is_display_field As Boolean, field_alignment As HorizontalAlignment)
            DbName = db_name
            DisplayName = display_name
            Delimiter = field_delimiter
            IsSelectField = is_select_field
            IsDisplayField = is_display_field
            FieldAlignment = field_alignment
        End Sub
    End Class

    Public Delegate Sub RecordSelectedEventHandler(ByVal form_id As String, ByVal data_row_view As DataRowView)

End Class
