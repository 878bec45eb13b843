' Runs the main form's menu and layout behaviour through helpers in MaterialDesignModule. On load,
' the search box is clipped to a shape that the module returns. Two buttons share one context
' menu, and a toggle button opens or closes the list panel using a flag kept on the form. Choosing
' the menu's first item opens a modal dialog.
Imports System.Windows.Forms

Public Class NewFrmMain

    ''' <summary>
    ''' Toggle flag for PanelList that holds 1 or 0. It starts at 1, and each BtnDragList click
    ''' passes its current value to OpenClosePanel.
    ''' </summary>
    Dim DragList As Int32 = 1

    Private Sub BtnDefine_Click(sender As Object, e As EventArgs) Handles BtnDefine.Click

    End Sub
    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles PanelList.Paint

    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles BtnPeopleReport.Click

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles BtnFinancialReport.Click


    End Sub

    Private Sub TxtBSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtBSearch.TextChanged

    End Sub

    Private Sub NewFrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting Region clips the text box's drawing and hit-testing to the shape built by
        ' SoftEdgeTextBox.
        TxtBSearch.Region = New Region(MaterialDesignModule.SoftEdgeTextBox(TxtBSearch))

    End Sub
    Private Sub BtnDefine_MouseClick(sender As Object, e As MouseEventArgs) Handles BtnDefine.MouseClick
        MaterialDesignModule.CreateAndSetLocationCntxMenuList(BtnDefine, CntxtMenuDefine, 0)
    End Sub

    Private Sub BtnAccountingActivity_MouseClick(sender As Object, e As MouseEventArgs) Handles BtnAccountingActivity.MouseClick
        ' Uses the same CntxtMenuDefine as BtnDefine and differs only in the last argument, 1
        ' instead of 0.
        MaterialDesignModule.CreateAndSetLocationCntxMenuList(BtnAccountingActivity, CntxtMenuDefine, 1)

    End Sub
    Private Sub BtnDragList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDragList.Click
        MaterialDesignModule.OpenClosePanel(PanelList, DragList)
        ' Flipped after the call, so the first click passes 1 and leaves 0, and the next passes 0
        ' and leaves 1. Any value other than 1 becomes 1.
        DragList = IIf(DragList = 1, 0, 1)
    End Sub

    Private Sub CntxtMenuDefine_MouseClick(sender As Object, e As MouseEventArgs) Handles CntxtMenuDefine.MouseClick

    End Sub

    Private Sub CntxtMenuDefine_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles CntxtMenuDefine.ItemClicked


        ' Acts only when the first item is the selected one, whichever item raised the event.
        If CntxtMenuDefine.Items(0).Selected Then
            Try

                Fnew = False
                ' Using disposes the dialog after ShowDialog returns, because closing a modal form
                ' does not dispose it.
                Using Frm As New DefineCity
                    Frm.ShowDialog()
                End Using

            Catch ex As Exception
                GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "NewFrmMain", "CntxtMenuDefine")
            End Try
        End If

    End Sub
End Class
