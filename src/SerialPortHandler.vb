Imports System.IO.Ports

Public Class SerialPortHandler
    Implements IDisposable

    Private _port As SerialPort

    '/// <summary>
    '/// initializes serial port communication
    '/// </summary>
    Public Function InitPort(ByVal PortName As String, ByVal BaudRate As Integer, ByVal DataBits As String, ByVal Parity As Parity, ByVal StopBits As StopBits, ByVal Handshake As Handshake)
        ' Collecting and waiting for finalizers lets any unreferenced earlier SerialPort
        ' release its handle before a port is opened again.
        GC.Collect()
        GC.WaitForPendingFinalizers()

        If _port IsNot Nothing Then
            _port.Close()
            _port.Dispose()
        End If

        _port = New SerialPort()
        _port.PortName = PortName
        _port.BaudRate = BaudRate
        ' DataBits arrives as text and is converted to Integer; non-numeric text throws here.
        _port.DataBits = DataBits
        _port.Parity = Parity
        _port.StopBits = StopBits
        _port.Handshake = Handshake
        ' Timeouts are in milliseconds, so a write or read blocks for up to one minute before
        ' a TimeoutException.
        _port.WriteTimeout = 60000
        _port.ReadTimeout = 60000

        _port.Open()
        ' Always returns True; a failed Open throws instead of returning False.
        Return True
    End Function

    '/// <summary>
    '/// sends request string through serial port
    '/// </summary>
    '/// <param name="requestString">string to send</param>
    '/// <returns>value received from serial port</returns>
    Public Function SendRequest(requestString As String, CharsToRead As Integer) As String
        Dim response As String = ""
        _port.Write(requestString)


        ' The upper bound is CharsToRead - 1, so the buffer holds exactly CharsToRead chars;
        ' zero gives an empty buffer.
        Dim buffer(CharsToRead - 1) As Char
        ' Waits half a second after writing so the device can begin its reply before the read.
        System.Threading.Thread.Sleep(500)

        ' Read can return fewer chars than the buffer holds; only the chars actually read
        ' are used for the response.
        Dim charsRead As Integer = _port.Read(buffer, 0, buffer.Length)

        response = New String(buffer, 0, charsRead)

        Return response.Trim()
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                _port.Close()
                _port.Dispose()
            End If

        End If
        Me.disposedValue = True
    End Sub


    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
