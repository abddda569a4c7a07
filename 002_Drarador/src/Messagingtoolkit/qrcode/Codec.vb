' Declares an empty Codec class, with no members, in the Messagingtoolkit.qrcode namespace.
Namespace Messagingtoolkit.qrcode
Class Codec
End Class
End Namespace
