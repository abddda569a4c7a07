Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ' Add a field.
    Public Sub AddField(ByVal db_name As String, ByVal display_name As String, ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, ByVal field_alignment As HorizontalAlignment)
        ' Display names are the Collection keys, so each one must be unique, as in Form6.
        m_FieldInfos.Add(New FieldInfo(db_name,
            display_name, field_delimiter,
            is_select_field, is_display_field,
            field_alignment),
            display_name)
    End Sub
End Class
