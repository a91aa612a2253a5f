' Stand-in for the Janus WinForms controls (Janus.Windows.UI, .Dock, .StatusBar), written for
' this project: only the types and members the project's files use. Panels are laid out docked
' as the panel manager's dock information asks; they are not dragged, floated or auto-hidden.
Imports System.ComponentModel
Imports Janus.Windows.Common

Namespace Janus.Windows.UI

    Public Enum InheritableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum Office2007ColorScheme
        Black
    End Enum

End Namespace

Namespace Janus.Windows.UI.Dock

    Public Enum PanelDockStyle
        Fill
        Top
        Bottom
        Left
    End Enum

    Public Enum PanelGroupStyle
        [Default]
        Tab
        HorizontalTiles
        VerticalTiles
        TabbedDocument
    End Enum

    Public Enum PanelInnerAreaStyle
        [Default]
        UseFormatStyle
        ContainerPanel
        UseCustomInnerAreaStyles
        UseTabPageFormatStyle
        Transparent
        SolidColor
        ControlContainer
        Borderless
    End Enum

    Public Enum PanelVisualStyle
        Office2007
    End Enum

    Public Enum CaptionDoubleClickAction
        None
    End Enum

    Public Enum TabDisplayMode
        ImageAndText
    End Enum

    Public Enum TabAlignment
        Top
    End Enum

    Public Enum ScrollMode
        AutoHide
    End Enum

    Public Class PanelActionEventArgs
        Inherits EventArgs
        Public Sub New(panel As UIPanelBase)
            Me.Panel = panel
        End Sub
        Public ReadOnly Property Panel As UIPanelBase
    End Class

    Public Delegate Sub PanelActionEventHandler(sender As Object, e As PanelActionEventArgs)

    ''' <summary>Panels of a manager or of a group; adding one places it in its owner.</summary>
    Public Class UIPanelCollection
        Inherits ObjectModel.Collection(Of UIPanelBase)

        Private ReadOnly _owner As UIPanelGroup

        Friend Sub New(owner As UIPanelGroup)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As UIPanelBase)
            MyBase.InsertItem(index, item)
            If _owner IsNot Nothing Then _owner.ArrangePanels()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            If _owner IsNot Nothing Then _owner.ArrangePanels()
        End Sub
    End Class

    ''' <summary>Default settings the manager gives its panels (cosmetic).</summary>
    Public Class UIPanelSettings
        Public Property AutoHideButtonVisible As Boolean = True
        Public Property BorderCaption As Boolean = True
        Public Property BorderPanel As Boolean = True
        Public Property CaptionDoubleClickAction As CaptionDoubleClickAction
        Public Property CloseButtonVisible As Boolean = True
        Public Property InnerAreaStyle As PanelInnerAreaStyle
    End Class

    ''' <summary>
    ''' Keeps the form's dock panels. The dock information the designer records between
    ''' BeginPanelInfo and EndPanelInfo (dock side, size, group style, tile size) is applied to
    ''' the panels found by Id when EndPanelInfo is called; floating information is accepted and
    ''' not used (panels never float here).
    ''' </summary>
    Public Class UIPanelManager
        Inherits Component
        Implements ISupportInitialize

        Private Class DockInfo
            Public Id As Guid
            Public ParentId As Guid
            Public HasDock As Boolean
            Public DockStyle As PanelDockStyle
            Public Size As Size
            Public TileSize As Integer = -1
            Public GroupStyle As PanelGroupStyle?
        End Class

        Private ReadOnly _infos As New List(Of DockInfo)

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property ContainerControl As ContainerControl
        Public ReadOnly Property DefaultPanelSettings As New UIPanelSettings
        Public ReadOnly Property Panels As New UIPanelCollection(Nothing)
        Public Property Office2007ColorScheme As UI.Office2007ColorScheme
        Public Property VisualStyleManager As VisualStyleManager
        Public Property VisualStyle As PanelVisualStyle
        Public Property AllowPanelDrag As Boolean = True
        Public Property AllowPanelDrop As Boolean = True
        Public Property SplitterSize As Integer = 4

        Public Sub BeginPanelInfo()
            _infos.Clear()
        End Sub

        ' A docked panel or group at the top level.
        Public Sub AddDockPanelInfo(id As Guid, dockStyle As PanelDockStyle, size As Size, visible As Boolean)
            ' The visible argument of every AddDockPanelInfo overload is ignored in this stub, so
            ' a panel that the dock information marks as hidden is still shown; Janus applies it
            ' to the panel's visibility.
            _infos.Add(New DockInfo With {.Id = id, .HasDock = True, .DockStyle = dockStyle, .Size = size})
        End Sub

        Public Sub AddDockPanelInfo(id As Guid, groupStyle As PanelGroupStyle, dockStyle As PanelDockStyle, staticGroup As Boolean, size As Size, visible As Boolean)
            _infos.Add(New DockInfo With {.Id = id, .HasDock = True, .DockStyle = dockStyle, .Size = size, .GroupStyle = groupStyle})
        End Sub

        ' A panel or group inside a group: size is its share along the group's tiling direction.
        Public Sub AddDockPanelInfo(id As Guid, parentId As Guid, size As Integer, visible As Boolean)
            _infos.Add(New DockInfo With {.Id = id, .ParentId = parentId, .TileSize = size})
        End Sub

        Public Sub AddDockPanelInfo(id As Guid, parentId As Guid, groupStyle As PanelGroupStyle, staticGroup As Boolean, size As Integer, visible As Boolean)
            _infos.Add(New DockInfo With {.Id = id, .ParentId = parentId, .TileSize = size, .GroupStyle = groupStyle})
        End Sub

        Public Sub AddFloatingPanelInfo(id As Guid, location As Point, size As Size, visible As Boolean)
        End Sub

        Public Sub AddFloatingPanelInfo(id As Guid, groupStyle As PanelGroupStyle, staticGroup As Boolean, location As Point, size As Size, visible As Boolean)
        End Sub

        Public Sub AddFloatingPanelInfo(id As Guid, parentId As Guid, size As Integer, visible As Boolean)
        End Sub

        Public Sub EndPanelInfo()
            For Each info In _infos
                Dim panel = FindPanel(Panels, info.Id)
                If panel Is Nothing Then Continue For
                If info.GroupStyle.HasValue AndAlso TypeOf panel Is UIPanelGroup Then
                    DirectCast(panel, UIPanelGroup).GroupStyle = info.GroupStyle.Value
                End If
                If info.HasDock Then
                    Select Case info.DockStyle
                        Case PanelDockStyle.Top : panel.Dock = DockStyle.Top : panel.Height = info.Size.Height
                        Case PanelDockStyle.Bottom : panel.Dock = DockStyle.Bottom : panel.Height = info.Size.Height
                        Case PanelDockStyle.Left : panel.Dock = DockStyle.Left : panel.Width = info.Size.Width
                        Case Else : panel.Dock = DockStyle.Fill
                    End Select
                Else
                    panel.TileSize = info.TileSize
                End If
            Next
        End Sub

        Private Shared Function FindPanel(list As IEnumerable(Of UIPanelBase), id As Guid) As UIPanelBase
            For Each p In list
                If p.Id = id Then Return p
                Dim g = TryCast(p, UIPanelGroup)
                If g IsNot Nothing Then
                    Dim found = FindPanel(g.Panels, id)
                    If found IsNot Nothing Then Return found
                End If
            Next
            Return Nothing
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>What panels and groups share: Id, caption text and the (cosmetic) button flags.</summary>
    Public MustInherit Class UIPanelBase
        Inherits Panel
        Implements ISupportInitialize

        Private _captionVisible As InheritableBoolean
        Protected Initializing As Boolean

        Public Property Id As Guid
        Public Property AllowPanelDrag As InheritableBoolean
        Public Property AllowPanelDrop As InheritableBoolean
        Public Property AutoHideButtonVisible As InheritableBoolean
        Public Property CloseButtonVisible As InheritableBoolean
        Public Property InnerAreaStyle As PanelInnerAreaStyle
        Public Property FloatingLocation As Point
        ''' <summary>Share of the parent group's length when the group tiles its panels (-1 = even).</summary>
        Friend Property TileSize As Integer = -1

        Public Property CaptionVisible As InheritableBoolean
            Get
                Return _captionVisible
            End Get
            Set(value As InheritableBoolean)
                _captionVisible = value
                UpdateCaption()
            End Set
        End Property

        ''' <summary>The group holding this panel, if any.</summary>
        Friend Property ParentGroup As UIPanelGroup

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            UpdateCaption()
            If ParentGroup IsNot Nothing Then ParentGroup.UpdateTabText(Me)
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            If ParentGroup IsNot Nothing Then ParentGroup.UpdateTabText(Me)
        End Sub

        ''' <summary>The caption bar shows the panel's Text unless hidden or shown as a tab.</summary>
        Private _caption As Label

        Friend Sub UpdateCaption()
            Dim show = _captionVisible <> InheritableBoolean.False AndAlso
                       Not (ParentGroup IsNot Nothing AndAlso ParentGroup.IsTabbed) AndAlso
                       Not (TypeOf Me Is UIPanelGroup AndAlso DirectCast(Me, UIPanelGroup).IsTabbed)
            If show AndAlso _caption Is Nothing Then
                _caption = New Label With {.Dock = DockStyle.Top, .Height = 20, .TextAlign = ContentAlignment.MiddleLeft,
                    .BackColor = SystemColors.ActiveCaption, .ForeColor = SystemColors.ActiveCaptionText,
                    .Font = New Font(Font, FontStyle.Bold)}
                Controls.Add(_caption)
                _caption.SendToBack()
            End If
            If _caption IsNot Nothing Then
                _caption.Visible = show
                _caption.Text = Text
            End If
        End Sub

        ''' <summary>Height of the caption bar when shown.</summary>
        Protected ReadOnly Property CaptionHeight As Integer
            Get
                Return If(_caption IsNot Nothing AndAlso _caption.Visible, _caption.Height, 0)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initializing = True
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
            Initializing = False
        End Sub
    End Class

    ''' <summary>A dock panel: a caption bar over its inner container, which holds the controls.</summary>
    Public Class UIPanel
        Inherits UIPanelBase

        Private _inner As UIPanelInnerContainer

        Public Sub New()
            UpdateCaption()
        End Sub

        Public Property InnerContainer As UIPanelInnerContainer
            Get
                Return _inner
            End Get
            Set(value As UIPanelInnerContainer)
                If _inner IsNot Nothing Then Controls.Remove(_inner)
                _inner = value
                If value IsNot Nothing Then
                    value.Dock = DockStyle.Fill
                    Controls.Add(value)
                    value.BringToFront()
                End If
            End Set
        End Property
    End Class

    ''' <summary>The area of a panel that hosts the designer's controls.</summary>
    Public Class UIPanelInnerContainer
        Inherits Panel
    End Class

    ''' <summary>The caption area of a group's container (cosmetic).</summary>
    Public Class UIPanelCaptionContainer
        Inherits Panel
        Public Property Panel As UIPanelGroup
    End Class

    ''' <summary>
    ''' A group of panels: as tabs (Tab, TabbedDocument) or tiled side by side (VerticalTiles) or
    ''' one above the other (HorizontalTiles, Default), each tile sized in proportion to the size
    ''' the dock information gave it.
    ''' </summary>
    Public Class UIPanelGroup
        Inherits UIPanelBase

        Private _groupStyle As PanelGroupStyle
        Private _selected As UIPanelBase
        Private _tabs As TabControl
        Private _selecting As Boolean

        Public Sub New()
            Panels = New UIPanelCollection(Me)
            UpdateCaption()
        End Sub

        Public ReadOnly Property Panels As UIPanelCollection
        Public Property StaticGroup As Boolean
        Public Property AllowResize As InheritableBoolean
        Public Property ContainerCaption As Boolean
        Public Property ContainerCaptionControl As UIPanelCaptionContainer
        Public Property TabAlignment As TabAlignment
        Public Property TabDisplay As TabDisplayMode

        Public Event SelectedPanelChanged As PanelActionEventHandler

        Public Property GroupStyle As PanelGroupStyle
            Get
                Return _groupStyle
            End Get
            Set(value As PanelGroupStyle)
                If value = _groupStyle Then Return
                _groupStyle = value
                ArrangePanels()
                UpdateCaption()
            End Set
        End Property

        Friend ReadOnly Property IsTabbed As Boolean
            Get
                Return _groupStyle = PanelGroupStyle.Tab OrElse _groupStyle = PanelGroupStyle.TabbedDocument
            End Get
        End Property

        ''' <summary>The panel shown in front (tabs) or last chosen; setting it selects its tab.</summary>
        Public Property SelectedPanel As UIPanelBase
            Get
                If _selected Is Nothing AndAlso Panels.Count > 0 Then Return Panels(0)
                Return _selected
            End Get
            Set(value As UIPanelBase)
                Dim changed = value IsNot _selected
                _selected = value
                If _tabs IsNot Nothing AndAlso value IsNot Nothing Then
                    _selecting = True
                    Try
                        Dim i = Panels.IndexOf(value)
                        If i >= 0 AndAlso _tabs.SelectedIndex <> i Then _tabs.SelectedIndex = i
                    Finally
                        _selecting = False
                    End Try
                End If
                If changed AndAlso value IsNot Nothing AndAlso Not Initializing Then
                    RaiseEvent SelectedPanelChanged(Me, New PanelActionEventArgs(value))
                End If
            End Set
        End Property

        ''' <summary>Places the panels again after a change of panels or style.</summary>
        Friend Sub ArrangePanels()
            SuspendLayout()
            If _tabs IsNot Nothing Then
                For Each page As TabPage In _tabs.TabPages
                    page.Controls.Clear()
                Next
                Controls.Remove(_tabs)
                _tabs.Dispose()
                _tabs = Nothing
            End If
            For Each p In Panels
                p.ParentGroup = Me
                If IsTabbed Then
                    p.Dock = DockStyle.Fill
                Else
                    p.Dock = DockStyle.None
                    If p.Parent IsNot Me Then Controls.Add(p)
                End If
                p.UpdateCaption()
            Next
            If IsTabbed Then
                _tabs = New TabControl With {.Dock = DockStyle.Fill}
                For Each p In Panels
                    Dim page As New TabPage(p.Text)
                    page.Controls.Add(p)
                    _tabs.TabPages.Add(page)
                Next
                Controls.Add(_tabs)
                _tabs.BringToFront()
                If _selected IsNot Nothing AndAlso Panels.Contains(_selected) Then _tabs.SelectedIndex = Panels.IndexOf(_selected)
                AddHandler _tabs.SelectedIndexChanged, AddressOf Tabs_SelectedIndexChanged
            End If
            ResumeLayout()
            PerformLayout()
        End Sub

        Friend Sub UpdateTabText(panel As UIPanelBase)
            If _tabs Is Nothing Then Return
            Dim i = Panels.IndexOf(panel)
            If i >= 0 AndAlso i < _tabs.TabPages.Count Then _tabs.TabPages(i).Text = panel.Text
        End Sub

        Private Sub Tabs_SelectedIndexChanged(sender As Object, e As EventArgs)
            If _selecting OrElse _tabs.SelectedIndex < 0 Then Return
            Dim target = Panels(_tabs.SelectedIndex)
            If Not target.Enabled AndAlso _selected IsNot Nothing Then
                ' A disabled panel's tab cannot be chosen: go back to the selected one.
                _selecting = True
                _tabs.SelectedIndex = Panels.IndexOf(_selected)
                _selecting = False
                Return
            End If
            SelectedPanel = target
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If IsTabbed Then Return
            Dim visible = Panels.Where(Function(p) p.Visible OrElse Not IsHandleCreated).ToList()
            If visible.Count = 0 Then Return
            Dim area = ClientRectangle
            area.Y += CaptionHeight
            area.Height -= CaptionHeight
            Dim vertical = (_groupStyle = PanelGroupStyle.VerticalTiles)
            Dim total = If(vertical, area.Width, area.Height)
            Dim weights = visible.Select(Function(p) CDbl(If(p.TileSize > 0, p.TileSize, 100))).ToList()
            Dim sum = weights.Sum()
            Dim pos = 0
            For i = 0 To visible.Count - 1
                Dim len = If(i = visible.Count - 1, total - pos, CInt(total * weights(i) / sum))
                If vertical Then
                    visible(i).SetBounds(area.X + pos, area.Y, len, area.Height)
                Else
                    visible(i).SetBounds(area.X, area.Y + pos, area.Width, len)
                End If
                pos += len
            Next
        End Sub
    End Class

End Namespace

Namespace Janus.Windows.UI.StatusBar

    Public Enum StatusBarPanelType
        Text
        KeyCapsLock
        KeyNumLock
    End Enum

    Public Enum ToggleKeyValue
        Visible
    End Enum

    Public Class UIStatusBarPanel
        Private _text As String = ""
        Friend Owner As UIStatusBar

        Public Property Key As String
        Public Property AutoSize As StatusBarPanelAutoSize = StatusBarPanelAutoSize.None
        Public Property Width As Integer = 100
        Public Property BorderColor As Color
        Public ReadOnly Property FormatStyle As New FormatStyle
        Public Property PanelType As StatusBarPanelType
        Public Property ToggleKeyValue As ToggleKeyValue

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class UIStatusBarPanelCollection
        Inherits ObjectModel.Collection(Of UIStatusBarPanel)

        Private ReadOnly _owner As UIStatusBar

        Friend Sub New(owner As UIStatusBar)
            _owner = owner
        End Sub

        ''' <summary>The panel with this Key, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(key As String) As UIStatusBarPanel
            Get
                Return Me.FirstOrDefault(Function(p) String.Equals(p.Key, key, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Public Sub AddRange(panels As UIStatusBarPanel())
            For Each p In panels
                Add(p)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As UIStatusBarPanel)
            MyBase.InsertItem(index, item)
            item.Owner = _owner
            _owner.Invalidate()
        End Sub
    End Class

    ''' <summary>A status bar drawing its panels left to right (Contents / Spring / fixed width).</summary>
    Public Class UIStatusBar
        Inherits Control

        Public Sub New()
            Panels = New UIStatusBarPanelCollection(Me)
            Dock = DockStyle.Bottom
            Height = 23
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property Panels As UIStatusBarPanelCollection
        Public Property Office2007ColorScheme As UI.Office2007ColorScheme
        Public Property VisualStyleManager As VisualStyleManager

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim widths As New List(Of Integer)
            Dim fixedTotal = 0, springs = 0
            For Each p In Panels
                Dim w = p.Width
                If p.AutoSize = StatusBarPanelAutoSize.Contents Then w = TextRenderer.MeasureText(g, p.Text, Font).Width + 10
                If p.AutoSize = StatusBarPanelAutoSize.Spring Then springs += 1 : w = 0
                widths.Add(w)
                fixedTotal += w
            Next
            Dim spare = Math.Max(0, ClientSize.Width - fixedTotal)
            Dim x = 0
            For i = 0 To Panels.Count - 1
                Dim p = Panels(i)
                Dim w = If(p.AutoSize = StatusBarPanelAutoSize.Spring, spare \ Math.Max(1, springs), widths(i))
                Dim r As New Rectangle(x, 1, w - 2, ClientSize.Height - 3)
                ControlPaint.DrawBorder3D(g, r, Border3DStyle.SunkenOuter)
                Dim color = If(p.FormatStyle.ForeColor.IsEmpty, ForeColor, p.FormatStyle.ForeColor)
                TextRenderer.DrawText(g, p.Text, Font, r, color, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
                x += w
            Next
        End Sub
    End Class

End Namespace
