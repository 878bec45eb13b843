''' <summary>
''' One document kind in the transfer to the tax period (FrmTransferSanadToTaxPeriod builds a list of
''' them); the caller only creates it and reads no member.
''' </summary>
Public Class kindSanad
End Class
