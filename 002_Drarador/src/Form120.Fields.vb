' Declares a single form-level Integer field for the Form120 partial class.
Partial Public Class Form120
    Dim zx As Integer
End Class
