Namespace Atalasoft
''' <summary>
''' Holds no members; it only reserves the Drarador.Atalasoft.Imaging.Codec nesting.
''' </summary>
Friend Class Imaging
    Friend Class Codec
    End Class
End Class
End Namespace
