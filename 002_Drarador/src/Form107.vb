''' <summary>
''' The contact window of the demo-limit warning on the newer screens (Button51 "الاتصال بنا" in the
''' "تحذير" box, Form1's status label, Form132's help menu). It is the same window as Form59.
''' </summary>
Public Class Form107
    Inherits Form59
End Class
