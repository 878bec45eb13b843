' Holds only a serial port name, which either constructor can set.
Imports System.IO.Ports

Public Class SerialPortSetting

    Public Property PortName As String
    Sub New()

    End Sub
    Sub New(PortName)
        Me.PortName = PortName
    End Sub
End Class
