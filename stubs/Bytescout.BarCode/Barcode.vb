' Stand-in for the Bytescout.BarCode library (only QR codes): the symbol is drawn by the QRCoder package.
' SaveImage writes a real QR code image of Value, with the decoration image in the middle.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports QRCoder

Namespace Bytescout.BarCode

    Public Enum SymbologyType
        QRCode
    End Enum

    Public Enum QRErrorCorrectionLevel
        Highest = 3
    End Enum

    Public Class BarcodeOptions
        Public Property QRErrorCorrectionLevel As QRErrorCorrectionLevel
    End Class

    Public Class Barcode
        Implements IDisposable

        ' Pixels per QR module; the quiet zone (4 modules) is then 24 px on each side.
        Private Const PixelsPerModule As Integer = 6

        Private _decoration As Bitmap
        Private _decorationPercent As Integer

        Public Property Symbology As SymbologyType = SymbologyType.QRCode
        Public Property Value As String = ""
        Public ReadOnly Property Options As New BarcodeOptions()

        ''' <summary>Puts the image at path in the middle of the symbol, sized percent of its width.</summary>
        Public Sub AddDecorationImage(ByVal path As String, ByVal percent As Integer)
            If _decoration IsNot Nothing Then _decoration.Dispose()
            If String.Equals(IO.Path.GetExtension(path), ".ico", StringComparison.OrdinalIgnoreCase) Then
                Using ico As New Icon(path, 256, 256)
                    _decoration = ico.ToBitmap()
                End Using
            Else
                Using img As Image = Image.FromFile(path)
                    _decoration = New Bitmap(img)
                End Using
            End If
            _decorationPercent = percent
        End Sub

        ''' <summary>Writes the symbol to fileName; the image format follows the file extension.</summary>
        Public Sub SaveImage(ByVal fileName As String)
            If Symbology <> SymbologyType.QRCode Then Throw New NotSupportedException("Only QR codes are supported.")
            Dim level As QRCodeGenerator.ECCLevel = If(Options.QRErrorCorrectionLevel = QRErrorCorrectionLevel.Highest, QRCodeGenerator.ECCLevel.H, QRCodeGenerator.ECCLevel.M)
            Using generator As New QRCodeGenerator()
                Using data As QRCodeData = generator.CreateQrCode(Value, level)
                    Using code As New QRCode(data)
                        Using bmp As Bitmap = code.GetGraphic(PixelsPerModule, Color.Black, Color.White, _decoration, If(_decoration Is Nothing, 0, _decorationPercent), 0, True)
                            bmp.Save(fileName, FormatOf(fileName))
                        End Using
                    End Using
                End Using
            End Using
        End Sub

        Private Shared Function FormatOf(ByVal fileName As String) As ImageFormat
            Select Case Path.GetExtension(fileName).ToLowerInvariant()
                Case ".jpg", ".jpeg"
                    Return ImageFormat.Jpeg
                Case ".bmp"
                    Return ImageFormat.Bmp
                Case ".gif"
                    Return ImageFormat.Gif
                Case Else
                    Return ImageFormat.Png
            End Select
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If _decoration IsNot Nothing Then
                _decoration.Dispose()
                _decoration = Nothing
            End If
        End Sub
    End Class

End Namespace
