Imports System.Drawing.Drawing2D
''' <summary>
''' Look and behaviour helpers of the new main form (NewFrmMain): rounded text boxes, the side
''' list's drop-down menus and the side list that folds to a strip.
''' </summary>
Public Module MaterialDesignModule
    ''' <summary>Corner diameter of SoftEdgeTextBox.</summary>
    Private Const EdgeDiameter As Integer = 20
    ''' <summary>Width of a folded side panel; the buttons' icons (right-aligned) stay in view.</summary>
    Private Const ClosedPanelWidth As Integer = 50
    ''' <summary>Width each panel had before OpenClosePanel folded it.</summary>
    Private ReadOnly OpenPanelWidth As New Dictionary(Of Control, Integer)

    ''' <summary>
    ''' A rectangle with rounded corners the size of Ctl, for Ctl.Region.
    ''' </summary>
    Public Function SoftEdgeTextBox(ByVal Ctl As Control) As GraphicsPath
        Dim d As Integer = Math.Max(1, Math.Min(EdgeDiameter, Math.Min(Ctl.Width, Ctl.Height)))
        Dim w As Integer = Ctl.Width
        Dim h As Integer = Ctl.Height
        Dim Path As New GraphicsPath
        Path.AddArc(0, 0, d, d, 180, 90)
        Path.AddArc(w - d, 0, d, d, 270, 90)
        Path.AddArc(w - d, h - d, d, d, 0, 90)
        Path.AddArc(0, h - d, d, d, 90, 90)
        Path.CloseFigure()
        Return Path
    End Function

    ''' <summary>
    ''' Fills CntxMenu with the tabs of the new-design menu whose name is Btn's Tag (ZarinMenu,
    ''' ZarinTab) and opens it to the left of Btn, top edges level. ListIndex tells which button's
    ''' list the shared menu now shows; it is kept in CntxMenu.Tag.
    ''' </summary>
    Public Sub CreateAndSetLocationCntxMenuList(ByVal Btn As Control, ByVal CntxMenu As ContextMenuStrip, ByVal ListIndex As Integer)
        Try
            CntxMenu.Items.Clear()
            CntxMenu.Tag = ListIndex
            Dim DtMenu As DataTable = DatabaseAction.GetMenu()
            For Each RowMenu As DataRow In DtMenu.Rows
                If CStr(RowMenu("Name")) = CStr(Btn.Tag) Then
                    Dim DtTab As DataTable = DatabaseAction.GetTab(CInt(RowMenu("Id")))
                    For Each RowTab As DataRow In DtTab.Rows
                        Dim Item As New ToolStripMenuItem(CStr(RowTab("Name")))
                        Item.Tag = RowTab("Id")
                        Item.ForeColor = Btn.ForeColor
                        Item.Font = Btn.Font
                        CntxMenu.Items.Add(Item)
                    Next
                    Exit For
                End If
            Next
            If CntxMenu.Items.Count = 0 Then Exit Sub
            CntxMenu.Show(Btn, New Point(0, 0), ToolStripDropDownDirection.BelowLeft)
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "MaterialDesignModule", "CreateAndSetLocationCntxMenuList")
        End Try
    End Sub

    ''' <summary>
    ''' State 1 folds the open panel to a strip at its right edge; any other value opens it again
    ''' to its former width. The panel's controls move with its left edge.
    ''' </summary>
    Public Sub OpenClosePanel(ByVal Pnl As Panel, ByVal State As Integer)
        Dim NewWidth As Integer
        If State = 1 Then
            If Pnl.Width <= ClosedPanelWidth Then Exit Sub
            OpenPanelWidth(Pnl) = Pnl.Width
            NewWidth = ClosedPanelWidth
        Else
            If Not OpenPanelWidth.ContainsKey(Pnl) Then Exit Sub
            NewWidth = OpenPanelWidth(Pnl)
        End If
        Dim Shift As Integer = NewWidth - Pnl.Width
        Dim RightEdge As Integer = Pnl.Right
        Pnl.SuspendLayout()
        For Each Ctl As Control In Pnl.Controls
            Ctl.Left += Shift
        Next
        Pnl.SetBounds(RightEdge - NewWidth, Pnl.Top, NewWidth, Pnl.Height)
        Pnl.ResumeLayout()
    End Sub
End Module
