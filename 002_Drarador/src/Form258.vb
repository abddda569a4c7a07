''' <summary>
''' Declares an empty public class with no members, fields or behavior of its own.
''' </summary>
Public Class Form258

End Class
