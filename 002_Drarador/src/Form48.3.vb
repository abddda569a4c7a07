Partial Class Form48
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The next code under f_name ("G" for a group): the item card's (Form104) new_id does the
    ''' counting, as the item guide's does.
    ''' </summary>
    Public Function new_id(ByVal f_name As String, ByVal last_id As String, ByVal t1 As String) As String
        Dim fr As New Form104
        new_id = fr.new_id(f_name, last_id, t1)
        fr.Dispose()
    End Function
End Class
