' Stand-in for the SSP1126.PcPos card-reader library (PC-POS for Saman Kish / Parsian readers).
' No device is driven: a purchase ends at once as a transaction the reader did not approve, reported through
' PosResultReceived, so PosDeviceList's own failure path runs.
Namespace SSP1126.PcPos.Infrastructure

    Public Enum ResponseLanguage
        Persian
    End Enum

    Public Enum AsyncType
        Sync
    End Enum

    ''' <summary>Result of one reader transaction; ResponseCode "00" means approved.</summary>
    Public Class PosResult
        Public Property ResponseCode As String = ""
        Public Property ResponseDescription As String = ""
        Public Property TraceNumber As String = ""
    End Class

End Namespace

Namespace SSP1126.PcPos.BaseClasses

    Public Class PcPosFactory
        Implements IDisposable

        Public Event PosResultReceived(ByVal result As Infrastructure.PosResult)

        Private _comPort As String = ""
        Private _ipAddress As String = ""

        Public Sub SetCom(ByVal portName As String)
            _comPort = portName
            _ipAddress = ""
        End Sub

        Public Sub SetLan(ByVal ipAddress As String)
            _ipAddress = ipAddress
            _comPort = ""
        End Sub

        Public Sub Initialization(ByVal language As Infrastructure.ResponseLanguage, ByVal timeout As Integer, ByVal asyncType As Infrastructure.AsyncType)
        End Sub

        ''' <summary>
        ''' Asks the reader for a purchase of amount. There is no reader here, so the result is always a
        ''' transaction that was not approved (ResponseCode "-1", no trace number).
        ''' </summary>
        Public Sub PcStarterPurchase(ByVal amount As String, ByVal text1 As String, ByVal printXml As String, ByVal text2 As String,
                                     ByVal value1 As Object, ByVal text3 As String, ByVal value2 As Object, ByVal number1 As Integer,
                                     ByVal value3 As Object, ByVal number2 As Integer)
            Dim target As String = If(_comPort <> "", _comPort, _ipAddress)
            Dim result As New Infrastructure.PosResult()
            result.ResponseCode = "-1"
            result.ResponseDescription = "دستگاه کارتخوان پاسخ نداد (" & target & ")، تراکنش انجام نشد"
            RaiseEvent PosResultReceived(result)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
