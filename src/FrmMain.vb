''' <summary>
''' The classic main window, opened by LoginForm after login. LoadMainForm does the start-up work.
''' </summary>
Public Class FrmMain

    Public Sub LoadMainForm()
        Try
            Me.Text = "سیستم حسابداری" & " - " & Nam_Account & " - " & Nam_Period & " - " & NamUser
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmMain", "LoadMainForm")
        End Try
    End Sub

    Public Sub RunInfoSysytem()
        Try
            LblInfo.Text = "کاربر: " & NamUser & "    شرکت: " & Nam_Account & "    دوره: " & Nam_Period
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmMain", "RunInfoSysytem")
        End Try
    End Sub

    ''' <summary>
    ''' Stands in for user32's ShowWindow (not on Mono): restores (nCmdShow 9) or shows and activates the
    ''' open form whose window handle is hWnd. Returns 1 when it found one, as ShowWindow returns nonzero.
    ''' </summary>
    Public Function ShowWindow(ByVal hWnd As Integer, ByVal nCmdShow As Integer) As Integer
        For Each f As Form In Application.OpenForms
            If f.Handle.ToInt32() = hWnd Then
                If nCmdShow = 9 And f.WindowState = FormWindowState.Minimized Then f.WindowState = FormWindowState.Normal
                f.Show()
                f.Activate()
                Return 1
            End If
        Next
        Return 0
    End Function

    Public Sub BtnNewCatalog_Activate(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
End Class
