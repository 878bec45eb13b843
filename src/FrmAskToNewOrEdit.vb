''' <summary>
''' Dialog that closes after recording the user's choice in two public flags: setNew for new,
''' setClose for dismissal, and neither flag set when edit was chosen by click or by Enter on
''' BtnEdit.
''' </summary>
Public Class FrmAskToNewOrEdit

    Public setNew As Boolean
    Public setClose As Boolean

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click

      setNew=  True
        Me.Close()
    End Sub

    Private Sub PicBoxClose_Click(sender As Object, e As EventArgs) Handles PicBoxClose.Click
        setClose = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter on BtnNew reports new; Enter on BtnEdit reports edit.
    ''' </summary>
    Private Sub BtnNew_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnNew.KeyDown, BtnEdit.KeyDown
        ' This check must come before getkey, which would otherwise set setNew on Enter.
        If sender Is BtnEdit AndAlso e.KeyCode = Keys.Enter Then
            Me.Close()
            Return
        End If
       
        getkey(e)

    End Sub

    ''' <summary>
    ''' Shared by the button and form key handlers: Enter sets setNew, Escape sets setClose, and any
    ''' other key leaves the form open.
    ''' </summary>
    Private Sub getkey(e As KeyEventArgs)
        Try
            If e.KeyCode = Keys.Enter Then
                setNew = True
                Me.Close()
            ElseIf e.KeyCode = Keys.Escape Then

                setClose = True
                Me.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmAskToNewOrEdit_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        getkey(e)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Me.Close()
    End Sub
End Class
