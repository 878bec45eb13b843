' Stand-in for the Intek.PcPosLibrary card-reader library (PC-POS over TCP or COM).
' No device is driven: send_transaction ends at once with a response the reader did not approve
' (RS = -1), raised through GetResponse, so PosDeviceList's own failure path runs.
Namespace Intek.PcPosLibrary

    Public Class PCPOS

        Public Enum cnType
            Network
            COM
        End Enum

        ''' <summary>The reader's answer: RawResponse holds KEY=VALUE fields separated by ";".</summary>
        Public Class PosResponse
            Public Property RawResponse As String = ""

            ''' <summary>One "KEY = VALUE" line per field, in the order received.</summary>
            Public Function GetParsedResp(ByVal raw As String) As String
                Dim lines As New List(Of String)
                For Each field As String In raw.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
                    Dim parts As String() = field.Split(New Char() {"="c}, 2)
                    lines.Add(parts(0) & " = " & If(parts.Length > 1, parts(1), ""))
                Next
                Return String.Join(vbCrLf, lines)
            End Function

            ''' <summary>The TR (trace number) field, empty when the reader gave none.</summary>
            Public Function GetTraceNo() As String
                For Each field As String In RawResponse.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
                    If field.StartsWith("TR=") Then Return field.Substring(3)
                Next
                Return ""
            End Function
        End Class

        Public Event GetResponse(ByVal rawResult As String)

        Public Property Amount As String = ""
        Public Property PrCode As String = ""
        Public Property ConnectionType As cnType
        Public Property Ip As String = ""
        Public Property Port As Integer
        Public Property baudRate As Integer
        Public Property ComPort As String = ""

        ''' <summary>The last request sent, as KEY=VALUE fields.</summary>
        Public ReadOnly Property Request As String = ""
        Public ReadOnly Property Response As New PosResponse()

        ''' <summary>
        ''' Sends the purchase to the reader. There is no reader here, so the answer is always
        ''' "RS=-1" (not approved, no trace number).
        ''' </summary>
        Public Sub send_transaction()
            _Request = "AM=" & Amount & ";PR=" & PrCode
            _Response = New PosResponse()
            _Response.RawResponse = "RS=-1"
            RaiseEvent GetResponse(_Response.RawResponse)
        End Sub
    End Class

End Namespace
