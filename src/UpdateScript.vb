''' <summary>
''' One embedded upgrade script found by UpdateEngine.GetScripts: "CYVOVO.002_1.sql" gives
''' Version 2, SubVersion 1 and the resource name as FileName.
''' </summary>
Public Class UpdateScript
    Public Property Version As Integer
    Public Property SubVersion As Integer
    Public Property FileName As String
End Class
