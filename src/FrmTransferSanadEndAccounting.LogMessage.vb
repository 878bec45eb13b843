' Appends colour-coded status lines to the form's rich text log, green with a check mark on
' success and red with a cross otherwise, then scrolls so the newest line stays visible.
Partial Public Class FrmTransferSanadEndAccounting
    Inherits System.Windows.Forms.Form

    ' One font for every logged line; the log box keeps using the font it is given.
    Private ReadOnly LogFont As New Drawing.Font("Tahoma", 9, FontStyle.Bold)

    Private Sub LogMessage(msg As String, isSuccess As Boolean)
        ' The caret moves to the end with an empty selection, so the colour and font set next
        ' apply only to the appended text and leave earlier lines unchanged.
        RichTextBox1.SelectionStart = RichTextBox1.TextLength
        RichTextBox1.SelectionLength = 0
        If isSuccess Then
            RichTextBox1.SelectionColor = Drawing.Color.Green
            RichTextBox1.SelectionFont = LogFont
            RichTextBox1.AppendText("✔ " & msg & Environment.NewLine)
        Else
            RichTextBox1.SelectionColor = Drawing.Color.Red
            RichTextBox1.SelectionFont = LogFont
            RichTextBox1.AppendText("❌ " & msg & Environment.NewLine)
        End If
        RichTextBox1.ScrollToCaret()
    End Sub

End Class
