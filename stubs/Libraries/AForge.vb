' Stands in for AForge.Video and AForge.Video.DirectShow (camera capture through DirectShow, Windows only):
' a device stand-in with no camera present.
Namespace AForge.Video

    Public Class NewFrameEventArgs
        Inherits EventArgs

        Public Sub New(frame As Bitmap)
            Me.Frame = frame
        End Sub

        Public ReadOnly Property Frame As Bitmap
    End Class

End Namespace

Namespace AForge.Video.DirectShow

    ''' <summary>The list of capture devices: empty, no camera is present.</summary>
    Public Class FilterInfoCollection
        Inherits CollectionBase
    End Class

    ''' <summary>A capture device; with no camera, nothing is ever running.</summary>
    Public Class VideoCaptureDevice
        Public Sub [Stop]()
        End Sub
    End Class

End Namespace
