' Connects to a card-payment terminal of one of two kinds chosen by PublicFunction.PosType, sends
' it a purchase amount, and writes the terminal's answer into text boxes on FrmHavaleForPos. Each
' kind uses its own library object: PcPos raises PosResultReceived, handled by ReturnResult, and
' PcPos2 raises GetResponse, handled by GetResponse. Both handlers report through four setters
' that marshal onto the UI thread when needed. FrmHavaleForPos must be assigned before a result
' arrives. _list only describes the supported kinds and does not affect sending.
Imports SSP1126.PcPos.BaseClasses
Imports SSP1126.PcPos.Infrastructure
Imports System.Threading

Module PosDeviceList

    Private PcPos As PcPosFactory

    Private WithEvents PcPos2 As New Intek.PcPosLibrary.PCPOS

    ''' <summary>
    ''' Holds one row per supported terminal kind: the enum value, its identifier text and a display
    ''' name. PosList exposes it untyped.
    ''' </summary>
    Private _list As DataTable
    Public ReadOnly Property PosList As Object
        Get
            Return _list
        End Get
    End Property
    ''' <summary>
    ''' The module constructor runs once, before the first use of any module member, so the factory
    ''' and the table exist before SendAmount is called.
    ''' </summary>
    Sub New()

        PcPos = New PcPosFactory()

        _list = New DataTable()
        _list.Columns.Add("PosType")
        _list.Columns.Add("PosDeviceName")
        _list.Columns.Add("PosName")

        _list.Rows.Add(PosDeviceType.Saman_pardakht_kish, "Saman_pardakht_kish", "سامان پرداخت کیش")
        _list.Rows.Add(PosDeviceType.Tejarat_Electronic_Parsian, "Tejarat_Electronic_Parsian", "تجارت الکترونیک پارسیان")

    End Sub
    ''' <summary>
    ''' Every result setter reads this form's text boxes with no null check.
    ''' </summary>
    Public FrmHavaleForPos As FrmHavalehBank
    Private Str As String = "<?xml version=\1.0\encoding=\utf-16\?><List><print><item>123</item><value>a</value><alignment>0</alignment><receipttype>0</receipttype></print><print><item>456</item><value>c</value><alignment>1</alignment><receipttype>1</receipttype></print></List>"

    ''' <summary>
    ''' Amount is passed to both libraries unchanged, as text. An empty PosMediaType returns without
    ''' contacting a device. A PosType matching neither branch does nothing.
    ''' </summary>
    Sub SendAmount(ByVal Amount As String)
        Try
            If PublicFunction.PosType = PosDeviceType.Saman_pardakht_kish Then 'pc pos
                If PublicFunction.PosMediaType = "" Then
                    Exit Sub
                End If
                PcPos?.Dispose()
                ' In this branch, any non-empty value other than "COM" is treated as LAN. The
                ' other branch tests for "Network" instead.
                If PublicFunction.PosMediaType = "COM" Then
                    PcPos.SetCom(PublicFunction.POSPortName)

                Else
                    PcPos.SetLan(PublicFunction.POSIpAddress)
                End If
                ' Removing before adding leaves exactly one ReturnResult subscription however
                ' often SendAmount runs, because RemoveHandler of an absent handler does nothing.
                RemoveHandler PcPos.PosResultReceived, AddressOf ReturnResult
                AddHandler PcPos.PosResultReceived, AddressOf ReturnResult
                PcPos.Initialization(ResponseLanguage.Persian, 8, AsyncType.Sync)
                PcPos.PcStarterPurchase(Amount, "", Str, "", Nothing, "", Nothing, 0, Nothing, -1)

            ElseIf PublicFunction.PosType = PosDeviceType.Tejarat_Electronic_Parsian Then
                If PublicFunction.PosMediaType = "" Then
                    Exit Sub
                End If

                RemoveHandler PcPos2.GetResponse, AddressOf GetResponse
                AddHandler PcPos2.GetResponse, AddressOf GetResponse

                Thread.Sleep(1000)
                PcPos2.Amount = Amount

                PcPos2.PrCode = "000000"

                ' "Network" selects the IP address with fixed port 1362. Any other non-empty value
                ' uses serial at 19200 baud on POSPortName.
                If PublicFunction.PosMediaType = "Network" Then
                    PcPos2.ConnectionType = Intek.PcPosLibrary.PCPOS.cnType.Network
                    PcPos2.Ip = PublicFunction.POSIpAddress
                    PcPos2.Port = 1362
                Else
                    Dim n As String = "19200"
                    PcPos2.ConnectionType = Intek.PcPosLibrary.PCPOS.cnType.COM
                    PcPos2.baudRate = Integer.Parse(n)
                    PcPos2.ComPort = PublicFunction.POSPortName
                End If




                ' Send failures are logged here with the same source names as the outer catch, so
                ' the two log entries cannot be told apart.
                Try
                    PcPos2.send_transaction()

                Catch ex As Exception
                    PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "PosDeviceList", "PosStart")
                End Try

            End If

        Catch ex As Exception
            PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "PosDeviceList", "PosStart")
        End Try
    End Sub

    ''' <summary>
    ''' Ignores rawResult and reads PcPos2.Response directly. An empty raw response changes nothing.
    ''' Any exception is caught and discarded, so the form keeps its previous values.
    ''' </summary>
    Private Sub GetResponse(rawResult As String)
        Try
            If PcPos2.Response.RawResponse <> "" Then
                Dim ResponseCodeString As String = PcPos2.Response.GetParsedResp(PcPos2.Response.RawResponse)
                ' The parsed response counts as success only when its first seven characters are
                ' exactly "RS = 00"; anything else writes the retry message.
                If PcPos2.Response.GetParsedResp(PcPos2.Response.RawResponse).Substring(0, 7).ToString = "RS = 00" Then
                    SetDescription("عملیات با موفقیت انجام شد ")
                    Dim req = PcPos2.Request
                    ' Drops the first four characters of the trace number, so "1234567890" becomes
                    ' "567890".
                    SetTraceNumber(PcPos2.Response.GetTraceNo.ToString.Substring(4))

                    SetIdBank(PublicFunction.POSIdBank)
                    SetNameBank(PublicFunction.POSNameBank)
                Else
                    SetDescription("عملیات با مشکل مواجه شد مجددا تلاش کنید")
                End If


            End If


        Catch ex As Exception

        End Try

    End Sub




    ''' <summary>
    ''' The description is written for every non-null result. The trace number and bank fields are
    ''' written only when ResponseCode is "00". DoEvents lets the form repaint while processing
    ''' continues.
    ''' </summary>
    Private Sub ReturnResult(ByVal PosResult As PosResult)
        If PosResult IsNot Nothing Then
            SetDescription(PosResult.ResponseDescription)
            If PosResult.ResponseCode = "00" Then
                SetTraceNumber(PosResult.TraceNumber)
                SetIdBank(PublicFunction.POSIdBank)
                SetNameBank(PublicFunction.POSNameBank)
            End If

            Application.DoEvents()
        End If
    End Sub

    Friend Delegate Sub SetDescriptionCallback(ByVal Description As String)
    ''' <summary>
    ''' Off the UI thread, this calls itself again through Invoke, which blocks until the control's
    ''' thread runs it. That second call takes the Else branch. The three setters below follow the
    ''' same pattern.
    ''' </summary>
    Private Sub SetDescription(ByVal Description As String)

        If FrmHavaleForPos.TxtPosResult.InvokeRequired Then
            Dim d As New SetDescriptionCallback(AddressOf SetDescription)
            FrmHavaleForPos.TxtPosResult.Invoke(d, New Object() {Description})
        Else
            FrmHavaleForPos.TxtPosResult.Text = Description
        End If
    End Sub

    Friend Delegate Sub SetTraceNumberCallback(ByVal TraceNumber As String)
    Private Sub SetTraceNumber(ByVal TraceNumber As String)
        If FrmHavaleForPos.TxtFollowupId.InvokeRequired Then
            Dim d As New SetTraceNumberCallback(AddressOf SetTraceNumber)
            FrmHavaleForPos.TxtFollowupId.Invoke(d, New Object() {TraceNumber})
        Else
            FrmHavaleForPos.TxtFollowupId.Text = TraceNumber
        End If
    End Sub

    Friend Delegate Sub SetIdBankCallback(ByVal IdBank As String)
    Private Sub SetIdBank(ByVal IdBank As String)
        If FrmHavaleForPos.TxtIdBank.InvokeRequired Then
            Dim d As New SetIdBankCallback(AddressOf SetIdBank)
            FrmHavaleForPos.TxtIdBank.Invoke(d, New Object() {IdBank})
        Else
            FrmHavaleForPos.TxtIdBank.Text = IdBank
        End If
    End Sub

    Friend Delegate Sub SetNameBankCallback(ByVal NameBank As String)
    Private Sub SetNameBank(ByVal NameBank As String)
        If FrmHavaleForPos.TxtBank.InvokeRequired Then
            Dim d As New SetNameBankCallback(AddressOf SetNameBank)
            FrmHavaleForPos.TxtBank.Invoke(d, New Object() {NameBank})
        Else
            FrmHavaleForPos.TxtBank.Text = NameBank
        End If
    End Sub
End Module
