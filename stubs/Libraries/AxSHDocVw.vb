' Stands in for AxSHDocVw.AxWebBrowser (the Internet Explorer ActiveX control, Windows only): a plain host control
' that shows the address it is sent to.
Namespace AxSHDocVw

    Public Class AxWebBrowser
        Inherits Label
        Implements System.ComponentModel.ISupportInitialize

        Public Property OcxState As AxHost.State

        Public Sub Navigate(url As String)
            Text = url
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
