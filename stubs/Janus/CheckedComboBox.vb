' Stand-in for Janus GridEX's CheckedComboBox (Janus.Windows.GridEX), written from the forms' use of it:
' a drop-down list with a check box for each row of DropDownDataSource. The GridEX grid itself is not used.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Janus.Windows.GridEX
    ''' <summary>
    ''' A read-only text box keeps three parallel lists, one entry per row of DropDownDataSource (an
    ''' IListSource or IList), holding each row's display text, value and checked flag; changing the
    ''' source, display member or value member reloads them with every row unchecked. Every change
    ''' to the flags goes through ShowChecked, which writes the checked texts joined by ", " into
    ''' the box and raises CheckedValuesChanged only when a flag changed. The drop-down button, a
    ''' click on the box, F4 or Alt+Down fills a CheckedListBox from the lists, with Filling set so
    ''' its ItemCheck events do not write back, and shows it under the box in a popup of at most 12
    ''' rows. While the popup is open, ticking a row updates its flag at once, and Escape or Enter
    ''' closes the popup. A message filter closes the popup on any mouse press outside the box and
    ''' popup, and closing removes the filter and raises DropDownHide.
    ''' </summary>
    Public Enum ButtonAppearance
        Regular
        Office
        Office2010
    End Enum

    Public Enum ComboStyle
        Combo
        DropDownList
    End Enum

    Public Enum HoverMode
        Flat
        Highlight
    End Enum

    ''' <summary>The designer's saved layout of the drop-down; only kept, the list shows the display member.</summary>
    Public Class GridEXLayout
        Public Property LayoutString As String
    End Class

    Public Class ComboDropDownHideEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub ComboDropDownHideEventHandler(ByVal sender As Object, ByVal e As ComboDropDownHideEventArgs)
End Namespace

Namespace Janus.Windows.GridEX.EditControls
    Public Class EditControlStyle
        Public Property ButtonAppearance As ButtonAppearance
    End Class

    Public Class CheckedComboBox
        Inherits TextBox

        ''' <summary>Raised whenever the set of checked rows changes (by the user, Text, UncheckAll, Clear or a new source).</summary>
        Public Event CheckedValuesChanged As EventHandler
        ''' <summary>Raised when the drop-down list closes.</summary>
        Public Event DropDownHide As ComboDropDownHideEventHandler

        ' One entry per source row: display text, value, checked.
        Private RowText As New List(Of String)
        Private RowValue As New List(Of Object)
        Private RowChecked As New List(Of Boolean)
        Private Source As Object
        Private DisplayMember As String
        Private ValueMember As String

        Private WithEvents List As New CheckedListBox
        Private WithEvents Popup As New ToolStripDropDown
        Private WithEvents DropButton As New Button
        Private Filling As Boolean
        Private ClickWatch As OutsideClick

        Public Sub New()
            MyBase.ReadOnly = True
            BackColor = SystemColors.Window
            List.CheckOnClick = True
            List.IntegralHeight = False
            List.BackColor = SystemColors.Window
            List.BorderStyle = BorderStyle.None
            Dim host As New ToolStripControlHost(List)
            host.Margin = Padding.Empty
            host.Padding = Padding.Empty
            host.AutoSize = False
            Popup.Padding = Padding.Empty
            Popup.Items.Add(host)
            DropButton.Width = 18
            DropButton.Dock = DockStyle.Right
            DropButton.TabStop = False
            DropButton.Cursor = Cursors.Default
            Controls.Add(DropButton)
        End Sub

        Public Property DropDownDataSource As Object
            Get
                Return Source
            End Get
            Set(ByVal value As Object)
                Source = value
                LoadRows()
            End Set
        End Property

        Public Property DropDownDisplayMember As String
            Get
                Return DisplayMember
            End Get
            Set(ByVal value As String)
                DisplayMember = value
                LoadRows()
            End Set
        End Property

        Public Property DropDownValueMember As String
            Get
                Return ValueMember
            End Get
            Set(ByVal value As String)
                ValueMember = value
                LoadRows()
            End Set
        End Property

        ''' <summary>The values (DropDownValueMember) of the checked rows, in list order; Nothing when none is checked.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property CheckedValues As Object()
            Get
                Dim values As New List(Of Object)
                For i As Integer = 0 To RowChecked.Count - 1
                    If RowChecked(i) Then values.Add(RowValue(i))
                Next
                If values.Count = 0 Then Return Nothing
                Return values.ToArray()
            End Get
        End Property

        ''' <summary>
        ''' The checked rows' display texts joined by ", ". Setting it checks the rows whose display text or
        ''' value is one of the comma-separated parts and unchecks the rest; Nothing or "" unchecks all.
        ''' </summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                If RowChecked Is Nothing Then
                    ' Called by the base constructor before the fields exist.
                    MyBase.Text = value
                    Return
                End If
                Dim parts As New List(Of String)
                For Each p As String In If(value, "").Split(","c)
                    If p.Trim() <> "" Then parts.Add(p.Trim())
                Next
                Dim changed As Boolean = False
                For i As Integer = 0 To RowChecked.Count - 1
                    Dim c As Boolean = parts.Contains(RowText(i)) OrElse parts.Contains(Convert.ToString(RowValue(i)))
                    If c <> RowChecked(i) Then RowChecked(i) = c : changed = True
                Next
                ShowChecked(changed)
            End Set
        End Property

        Public Sub UncheckAll()
            Dim changed As Boolean = RowChecked.Contains(True)
            For i As Integer = 0 To RowChecked.Count - 1
                RowChecked(i) = False
            Next
            ShowChecked(changed)
        End Sub

        ' Kept as the designers set them; the list looks the same whatever they hold.
        Public Property DesignTimeLayout As GridEXLayout
        Public Property ValueItemDataMember As String
        Public Property ValuesDataMember As String
        Public Property DropDownButtonsVisible As Boolean
        Public Property SaveSettings As Boolean
        Public Property ComboStyle As ComboStyle = ComboStyle.DropDownList
        Public Property HoverMode As HoverMode
        Public Property FlatBorderColor As Color = SystemColors.ActiveBorder
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ControlStyle As New EditControlStyle

        ''' <summary>Reads display text and value of every row of the source; all rows start unchecked.</summary>
        Private Sub LoadRows()
            Dim hadChecked As Boolean = RowChecked.Contains(True)
            RowText.Clear()
            RowValue.Clear()
            RowChecked.Clear()
            Dim rows As IList = Nothing
            If TypeOf Source Is IListSource Then
                rows = DirectCast(Source, IListSource).GetList()
            ElseIf TypeOf Source Is IList Then
                rows = DirectCast(Source, IList)
            End If
            If rows IsNot Nothing Then
                For Each row As Object In rows
                    RowText.Add(Convert.ToString(Field(row, DisplayMember)))
                    RowValue.Add(Field(row, ValueMember))
                    RowChecked.Add(False)
                Next
            End If
            ShowChecked(hadChecked)
        End Sub

        Private Shared Function Field(ByVal row As Object, ByVal member As String) As Object
            If String.IsNullOrEmpty(member) Then Return row
            Dim drv As DataRowView = TryCast(row, DataRowView)
            If drv IsNot Nothing Then
                If Not drv.Row.Table.Columns.Contains(member) Then Return Nothing
                Dim v As Object = drv(member)
                Return If(v Is DBNull.Value, Nothing, v)
            End If
            Dim prop As PropertyDescriptor = TypeDescriptor.GetProperties(row).Find(member, True)
            Return If(prop Is Nothing, Nothing, prop.GetValue(row))
        End Function

        ''' <summary>Shows the checked rows in the box and, if they changed, raises CheckedValuesChanged.</summary>
        Private Sub ShowChecked(ByVal changed As Boolean)
            Dim names As New List(Of String)
            For i As Integer = 0 To RowChecked.Count - 1
                If RowChecked(i) Then names.Add(RowText(i))
            Next
            MyBase.Text = String.Join(", ", names)
            If changed Then RaiseEvent CheckedValuesChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub OpenList()
            If Not Enabled Then Return
            Filling = True
            List.Items.Clear()
            For i As Integer = 0 To RowText.Count - 1
                List.Items.Add(RowText(i), RowChecked(i))
            Next
            Filling = False
            List.Font = Font
            List.RightToLeft = RightToLeft
            Dim rowsShown As Integer = Math.Max(1, Math.Min(RowText.Count, 12))
            Popup.Items(0).Size = New Size(Width, rowsShown * List.ItemHeight + 4)
            List.Size = Popup.Items(0).Size
            Popup.Show(Me, New Point(0, Height))
            List.Location = Point.Empty
            List.Focus()
            ClickWatch = New OutsideClick With {.Owner = Me}
            Application.AddMessageFilter(ClickWatch)
        End Sub

        Private Sub List_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles List.ItemCheck
            If Filling Then Return
            RowChecked(e.Index) = (e.NewValue = CheckState.Checked)
            ShowChecked(True)
        End Sub

        Private Sub List_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles List.KeyDown
            If e.KeyCode = Keys.Escape OrElse e.KeyCode = Keys.Enter Then Popup.Close()
        End Sub

        Private Sub Popup_Closed(ByVal sender As Object, ByVal e As ToolStripDropDownClosedEventArgs) Handles Popup.Closed
            If ClickWatch IsNot Nothing Then Application.RemoveMessageFilter(ClickWatch) : ClickWatch = Nothing
            RaiseEvent DropDownHide(Me, New ComboDropDownHideEventArgs())
        End Sub

        Private Sub DropButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DropButton.Click
            If Popup.Visible Then Popup.Close() Else OpenList()
        End Sub

        Private Sub DropButton_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles DropButton.Paint
            Dim cx As Integer = DropButton.Width \ 2, cy As Integer = DropButton.Height \ 2
            Dim arrow() As Point = {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 2)}
            e.Graphics.FillPolygon(If(Enabled, SystemBrushes.ControlText, SystemBrushes.GrayText), arrow)
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            If Not Popup.Visible Then OpenList()
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Not e.Handled AndAlso (e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down)) Then OpenList()
        End Sub

        Protected Overrides Sub OnRightToLeftChanged(ByVal e As EventArgs)
            MyBase.OnRightToLeftChanged(e)
            DropButton.Dock = If(RightToLeft = RightToLeft.Yes, DockStyle.Left, DockStyle.Right)
        End Sub

        ''' <summary>Closes the open list when a mouse button goes down anywhere outside it and this box.</summary>
        Private Class OutsideClick
            Implements IMessageFilter
            Public Owner As CheckedComboBox

            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                ' WM_LBUTTONDOWN, WM_RBUTTONDOWN, WM_NCLBUTTONDOWN, WM_NCRBUTTONDOWN
                If m.Msg = &H201 OrElse m.Msg = &H204 OrElse m.Msg = &HA1 OrElse m.Msg = &HA4 Then
                    Dim c As Control = Control.FromHandle(m.HWnd)
                    While c IsNot Nothing
                        If c Is Owner OrElse c Is Owner.Popup Then Return False
                        c = c.Parent
                    End While
                    Owner.Popup.Close()
                End If
                Return False
            End Function
        End Class

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Popup.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
