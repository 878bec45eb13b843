''' <summary>
''' Keeps the application behind a lock screen until the user passes the account dialog. Every
''' non-empty handler runs the same sequence: set InComFromFrmLock to 1, show FrmUserAccount
''' modally, then read LockStateTruePass. Only a value of 1 clears the flag and closes this form.
''' Both flags live outside this form and are shared with the dialog.
''' </summary>
Public Class FrmLock

    Private Sub BtnUnlock_Click(sender As System.Object, e As System.EventArgs)
        Try
            ' The flag is raised before the dialog opens, so it already reads 1 while
            ' FrmUserAccount runs.
            InComFromFrmLock = 1
            ' Using disposes the dialog once ShowDialog returns, so each attempt gets a fresh
            ' instance.
            Using Frm As New FrmUserAccount
                Frm.ShowDialog()
            End Using
            ' If the check did not pass, the flag stays at 1 and the lock form stays open, so the
            ' next click or key repeats the prompt.
            If LockStateTruePass = 1 Then
                InComFromFrmLock = 0
                Me.Close()
            End If
        Catch ex As Exception
            ' Any exception goes to GetError with its message and stack trace, and the lock form
            ' stays open.
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmMain", "MNU_User_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Same unlock sequence as BtnUnlock_Click, for a single click on the lock picture.
    ''' </summary>
    Private Sub PicBoxLock_Click(sender As System.Object, e As System.EventArgs)
        Try
            InComFromFrmLock = 1
            Using Frm As New FrmUserAccount
                Frm.ShowDialog()
            End Using
            If LockStateTruePass = 1 Then
                InComFromFrmLock = 0
                Me.Close()
            End If
        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmMain", "MNU_User_Click")
        End Try
    End Sub
    Private Sub PicBoxLock_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)

    End Sub

    ''' <summary>
    ''' Same unlock sequence, for a double click on the lock picture.
    ''' </summary>
    Private Sub PicBoxLock_MouseDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        Try
            InComFromFrmLock = 1
            Using Frm As New FrmUserAccount
                Frm.ShowDialog()
            End Using
            If LockStateTruePass = 1 Then
                InComFromFrmLock = 0
                Me.Close()
            End If
        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmMain", "MNU_User_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Any key pressed while the form has focus starts the prompt; which key was pressed is not
    ''' checked.
    ''' </summary>
    Private Sub FrmLock_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            InComFromFrmLock = 1
            Using Frm As New FrmUserAccount
                Frm.ShowDialog()
            End Using
            If LockStateTruePass = 1 Then
                InComFromFrmLock = 0
                Me.Close()
            End If
        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmMain", "MNU_User_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Same unlock sequence, for a double click on the form itself.
    ''' </summary>
    Private Sub FrmLock_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Me.DoubleClick
        Try
            InComFromFrmLock = 1
            Using Frm As New FrmUserAccount
                Frm.ShowDialog()
            End Using
            If LockStateTruePass = 1 Then
                InComFromFrmLock = 0
                Me.Close()
            End If
        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmMain", "MNU_User_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Same unlock sequence, for a click on the form itself.
    ''' </summary>
    Private Sub FrmLock_Click(sender As System.Object, e As System.EventArgs) Handles Me.Click
        Try
            InComFromFrmLock = 1
            Using Frm As New FrmUserAccount
                Frm.ShowDialog()
            End Using
            If LockStateTruePass = 1 Then
                InComFromFrmLock = 0
                Me.Close()
            End If
        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmMain", "MNU_User_Click")
        End Try
    End Sub

End Class
