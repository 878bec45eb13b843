' Reads a weight value from a serial-port scale through SerialPortHandler. Intitialize opens the
' port, Read requests and parses one value, and DisposePort releases the handler.
Imports System.IO.Ports

Public Class TozinScale
    Private _portHandler As SerialPortHandler
    Public Property IsIntitialized As Boolean = False

    Public Sub New()
        IsIntitialized = False
    End Sub

    Public Function Intitialize(ByVal PortName As String) As Boolean
        _portHandler = New SerialPortHandler()
        _portHandler.InitPort(PortName, 9600, 8, Parity.None, StopBits.One, Handshake.XOnXOff)
        IsIntitialized = True
        Return IsIntitialized
    End Function

    Public Function Read() As ScaleDataArgument
        ' Depends on the handler created by Intitialize, so calling Read first fails.
        Dim d = _portHandler.SendRequest("*", 6)
        Dim VatDiscount = 0D
        Dim FinalAmt = 0D
        Decimal.TryParse(d, FinalAmt)
        ' An unparseable reply leaves 0; a reply of "012345" parses to 12345 and becomes 12.345.
        FinalAmt = FinalAmt / 1000

        Dim BonNo = 0D
        ' BonNo and VatDiscount are always 0.
        Return New ScaleDataArgument(BonNo, FinalAmt, VatDiscount)
    End Function

    Public Sub DisposePort()
        If _portHandler IsNot Nothing Then _portHandler.Dispose()
        _portHandler = Nothing
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

End Class
