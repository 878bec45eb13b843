Imports System.Security.Cryptography
Imports System.IO
''' <summary>
''' Encrypts and decrypts the program's stored values. Callers build a DESCryptoServiceProvider,
''' set its IV and Key from Kiv and Kkey, and pass CreateEncryptor or CreateDecryptor here.
''' </summary>
Public Class Security
    ''' <summary>DES IV (8 bytes) of this build.</summary>
    Public ReadOnly Property Kiv As Byte()
        Get
            Return New Byte() {&H5A, &H31, &HC4, &H7E, &H92, &H0B, &HD3, &H68}
        End Get
    End Property
    ''' <summary>DES key (8 bytes) of this build.</summary>
    Public ReadOnly Property Kkey As Byte()
        Get
            Return New Byte() {&H3C, &HA7, &H15, &HE9, &H6B, &H40, &HF2, &H8D}
        End Get
    End Property

    ''' <summary>
    ''' Encrypts the UTF-16 bytes of Value with the given transform.
    ''' </summary>
    Public Function StringEncrypt(ByVal Value As String, ByVal Transform As ICryptoTransform) As Byte()
        Dim Data As Byte() = System.Text.Encoding.Unicode.GetBytes(If(Value, String.Empty))
        Using Ms As New MemoryStream
            Using Cs As New CryptoStream(Ms, Transform, CryptoStreamMode.Write)
                Cs.Write(Data, 0, Data.Length)
                Cs.FlushFinalBlock()
            End Using
            Return Ms.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' Decrypts what StringEncrypt made. Bytes made with another key throw CryptographicException,
    ''' which goes to the caller's own error handling.
    ''' </summary>
    Public Function StringDecrypt(ByVal Value As Byte(), ByVal Transform As ICryptoTransform) As String
        Using Ms As New MemoryStream
            Using Cs As New CryptoStream(Ms, Transform, CryptoStreamMode.Write)
                Cs.Write(Value, 0, Value.Length)
                Cs.FlushFinalBlock()
                Return System.Text.Encoding.Unicode.GetString(Ms.ToArray())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Puts each pair of bytes (low byte first) into one character, so that encrypted bytes can
    ''' travel in an nvarchar value; UnicodeStringToBytes gives the same bytes back.
    ''' </summary>
    Public Function UnicodeBytesToString(ByVal Value As Byte()) As String
        Dim Chars((Value.Length + 1) \ 2 - 1) As Char
        For i As Integer = 0 To Chars.Length - 1
            Dim Low As Integer = Value(2 * i)
            Dim High As Integer = If(2 * i + 1 < Value.Length, Value(2 * i + 1), 0)
            Chars(i) = ChrW(High * 256 + Low)
        Next
        Return New String(Chars)
    End Function

    ''' <summary>
    ''' Gives the two bytes (low byte first) of each character.
    ''' </summary>
    Public Function UnicodeStringToBytes(ByVal Value As String) As Byte()
        Dim Bytes(Value.Length * 2 - 1) As Byte
        For i As Integer = 0 To Value.Length - 1
            Dim Code As Integer = AscW(Value(i)) And &HFFFF
            Bytes(2 * i) = CByte(Code And &HFF)
            Bytes(2 * i + 1) = CByte(Code >> 8)
        Next
        Return Bytes
    End Function
End Class
