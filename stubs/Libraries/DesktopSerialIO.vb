' Stands in for DesktopSerialIO (SerialIO.SerialPort, an MSComm-style serial port component that can't be had):
' the same properties, handed on to System.IO.Ports.SerialPort.
Namespace DesktopSerialIO.SerialIO

    Public Class SerialPort

        Private ReadOnly port As New System.IO.Ports.SerialPort
        Private number As Integer

        ''' <summary>The port number: 1 is COM1 (on Unix, /dev/ttyS0).</summary>
        Public Property CommPort As Integer
            Get
                Return number
            End Get
            Set(value As Integer)
                number = value
                If Environment.OSVersion.Platform = PlatformID.Unix Then
                    port.PortName = "/dev/ttyS" & (value - 1)
                Else
                    port.PortName = "COM" & value
                End If
            End Set
        End Property

        Public Property BitRate As Integer
            Get
                Return port.BaudRate
            End Get
            Set(value As Integer)
                port.BaudRate = value
            End Set
        End Property

        Public Property RTSEnable As Boolean
            Get
                Return port.RtsEnable
            End Get
            Set(value As Boolean)
                port.RtsEnable = value
            End Set
        End Property

        Public Property DTREnable As Boolean
            Get
                Return port.DtrEnable
            End Get
            Set(value As Boolean)
                port.DtrEnable = value
            End Set
        End Property

        ''' <summary>Kept as set; no OnComm event is raised, as nothing handles one.</summary>
        Public Property EnableOnComm As Boolean

        ''' <summary>True opens the port, False closes it.</summary>
        Public Property PortOpen As Boolean
            Get
                Return port.IsOpen
            End Get
            Set(value As Boolean)
                If value Then
                    port.Open()
                Else
                    port.Close()
                End If
            End Set
        End Property

        Public Sub Output(data As String)
            port.Write(data)
        End Sub

    End Class

End Namespace
