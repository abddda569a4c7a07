' Classifies a string as a single decimal digit or not, storing "int" or "st" in the public field
' nt and returning that value.
Partial Class Form48
    Inherits System.Windows.Forms.Form

    Public nt As String

    Function cutnum(ByVal t1 As String)
        ' Only the exact one-character strings "0" through "9" give "int"; multi-digit or padded
        ' input such as "10" or " 5" gives "st".
        If t1 = "0" Then : nt = "int"
        ElseIf t1 = "1" Then : nt = "int"
        ElseIf t1 = "2" Then : nt = "int"
        ElseIf t1 = "3" Then : nt = "int"
        ElseIf t1 = "4" Then : nt = "int"
        ElseIf t1 = "5" Then : nt = "int"
        ElseIf t1 = "6" Then : nt = "int"
        ElseIf t1 = "7" Then : nt = "int"
        ElseIf t1 = "8" Then : nt = "int"
        ElseIf t1 = "9" Then : nt = "int"
        Else
            nt = "st"
        End If
        Return nt

    End Function
End Class
