' Stand-in for DevComponents DotNetBar, written from its two users (FrmDashBoard.Designer.vb, CRRpt_Tarakom.Designer.vb):
' the style manager and Metro colours, the SideNav with its items and panels, and Office2007Form.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevComponents.DotNetBar
    ''' <summary>
    ''' StyleManager keeps the Metro colours in one shared field that every SideNav reads each time
    ''' it rebuilds its bar, so setting MetroColorParameters on any manager recolours all bars from
    ''' their next rebuild. Adding an item to a SideNav's Items makes that bar its Owner, and each
    ''' later change to an item's Text, Checked or Panel calls the owner's ShowItems. ShowItems
    ''' clears and recreates every button and separator, and sets each panel's Visible from its
    ''' item's Checked flag. A button click on a system-menu item toggles the folded width (36
    ''' instead of 76 pixels). A click on an item with a panel checks that item alone through
    ''' SetChecked, which skips the per-item rebuild, then rebuilds once and raises the item's
    ''' Click.
    ''' </summary>
    Public Enum eStyle
        Metro
    End Enum

    Public Enum eDotNetBarStyle
        Office2007
    End Enum

    Public Enum eDesignMarkerOrientation
        Horizontal
        Vertical
    End Enum

    ''' <summary>Holds the application's style and Metro colours; SideNav takes its colours from here.</summary>
    Public Class StyleManager
        Inherits Component

        Friend Shared Colors As New Metro.ColorTables.MetroColorGeneratorParameters(Color.White, SystemColors.Highlight)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ManagerStyle As eStyle

        Public Property MetroColorParameters As Metro.ColorTables.MetroColorGeneratorParameters
            Get
                Return Colors
            End Get
            Set(ByVal value As Metro.ColorTables.MetroColorGeneratorParameters)
                Colors = value
            End Set
        End Property
    End Class

    ''' <summary>An item shown by a container such as SideNav.</summary>
    Public Class BaseItem
        Inherits Component

        Public Event Click As EventHandler
        Friend Owner As Controls.SideNav
        Private ItemText As String

        Public Property Name As String

        Public Property Text As String
            Get
                Return ItemText
            End Get
            Set(ByVal value As String)
                ItemText = value
                Changed()
            End Set
        End Property

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.ShowItems()
        End Sub

        Friend Overridable Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Item padding in pixels, a class so the designer can set its fields one by one.</summary>
    Public Class ItemPadding
        Public Left, Right, Top, Bottom As Integer
    End Class

    Public Class Separator
        Inherits BaseItem

        Public Property FixedSize As Size
        Public ReadOnly Property Padding As New ItemPadding
        Public Property SeparatorOrientation As eDesignMarkerOrientation
    End Class

    Public Class Office2007Form
        Inherits Form

        Public Property Style As eDotNetBarStyle
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Metro.ColorTables
    Public Class MetroColorGeneratorParameters
        Public Sub New(ByVal canvasColor As Color, ByVal baseColor As Color)
            Me.CanvasColor = canvasColor
            Me.BaseColor = baseColor
        End Sub

        Public Property CanvasColor As Color
        Public Property BaseColor As Color
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Controls
    ''' <summary>
    ''' A side bar of items next to a content area. Clicking an item checks it and shows its Panel, hiding
    ''' the other items' panels; the system-menu item folds the bar to its narrow width and back.
    ''' </summary>
    Public Class SideNav
        Inherits ContainerControl

        Private ReadOnly Bar As New FlowLayoutPanel
        Private ReadOnly ItemList As New SideNavItemCollection(Me)
        Private Folded As Boolean

        Public Sub New()
            Bar.FlowDirection = FlowDirection.TopDown
            Bar.WrapContents = False
            Bar.Dock = DockStyle.Left
            Bar.Width = 76
            Controls.Add(Bar)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Items As SideNavItemCollection
            Get
                Return ItemList
            End Get
        End Property

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            ' The bar is docked before the panels so a Fill panel takes only the room beside it.
            If e.Control IsNot Bar Then Bar.SendToBack()
            ShowItems()
        End Sub

        Protected Overrides Sub OnRightToLeftChanged(ByVal e As EventArgs)
            MyBase.OnRightToLeftChanged(e)
            Bar.Dock = If(RightToLeft = RightToLeft.Yes, DockStyle.Right, DockStyle.Left)
        End Sub

        ''' <summary>Rebuilds the bar's buttons from the items and shows only the checked item's panel.</summary>
        Friend Sub ShowItems()
            Bar.SuspendLayout()
            Bar.Controls.Clear()
            Bar.BackColor = StyleManager.Colors.BaseColor
            Dim width As Integer = If(Folded, 36, 76)
            Bar.Width = width
            For Each item As BaseItem In ItemList
                Dim sep As Separator = TryCast(item, Separator)
                If sep IsNot Nothing Then
                    Dim line As New Label With {.BackColor = StyleManager.Colors.CanvasColor, .Size = New Size(width - sep.Padding.Left - sep.Padding.Right, Math.Max(1, sep.FixedSize.Height))}
                    line.Margin = New Padding(sep.Padding.Left, sep.Padding.Top, sep.Padding.Right, sep.Padding.Bottom)
                    Bar.Controls.Add(line)
                    Continue For
                End If
                Dim navItem As SideNavItem = TryCast(item, SideNavItem)
                If navItem Is Nothing Then Continue For
                Dim btn As New Button With {.Text = If(Folded, "", navItem.Text), .FlatStyle = FlatStyle.Flat, .Size = New Size(width, 40), .Margin = Padding.Empty, .Tag = navItem}
                btn.FlatAppearance.BorderSize = 0
                btn.ForeColor = StyleManager.Colors.CanvasColor
                If navItem.Checked Then
                    btn.BackColor = StyleManager.Colors.CanvasColor
                    btn.ForeColor = StyleManager.Colors.BaseColor
                End If
                AddHandler btn.Click, AddressOf Button_Click
                Bar.Controls.Add(btn)
                If navItem.Panel IsNot Nothing Then navItem.Panel.Visible = navItem.Checked
            Next
            Bar.ResumeLayout()
        End Sub

        Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As SideNavItem = DirectCast(DirectCast(sender, Button).Tag, SideNavItem)
            If item.IsSystemMenu Then
                Folded = Not Folded
            ElseIf item.Panel IsNot Nothing Then
                For Each other As BaseItem In ItemList
                    If TypeOf other Is SideNavItem Then DirectCast(other, SideNavItem).SetChecked(other Is item)
                Next
            End If
            ShowItems()
            item.PerformClick()
        End Sub
    End Class

    Public Class SideNavItemCollection
        Inherits Collection(Of BaseItem)

        Private ReadOnly Owner As SideNav

        Friend Sub New(ByVal owner As SideNav)
            Me.Owner = owner
        End Sub

        Public Sub AddRange(ByVal items() As BaseItem)
            For Each item As BaseItem In items
                Add(item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BaseItem)
            MyBase.InsertItem(index, item)
            item.Owner = Owner
            Owner.ShowItems()
        End Sub
    End Class

    ''' <summary>The content area an item shows.</summary>
    Public Class SideNavPanel
        Inherits Panel
    End Class

    Public Class SideNavItem
        Inherits BaseItem

        Private IsChecked As Boolean
        Private ItemPanel As SideNavPanel

        Public Property IsSystemMenu As Boolean
        ''' <summary>An icon-font character; kept, the bar shows the item's Text.</summary>
        Public Property Symbol As String

        Public Property Checked As Boolean
            Get
                Return IsChecked
            End Get
            Set(ByVal value As Boolean)
                IsChecked = value
                Changed()
            End Set
        End Property

        Public Property Panel As SideNavPanel
            Get
                Return ItemPanel
            End Get
            Set(ByVal value As SideNavPanel)
                ItemPanel = value
                Changed()
            End Set
        End Property

        Friend Sub SetChecked(ByVal value As Boolean)
            IsChecked = value
        End Sub
    End Class
End Namespace
