' Stand-in for the Janus WinForms controls (Janus.Windows.ExplorerBar), written for this project:
' only the types and members the project's files use. The bar lists its visible groups, each
' with a header (click to expand or collapse) and its visible items; clicking an item raises
' ItemClick with that item.
Imports System.ComponentModel
Imports Janus.Windows.Common
Imports Janus.Windows.Common.Layouts

Namespace Janus.Windows.ExplorerBar

    ''' <summary>
    ''' Shows the groups and items as a column of flat buttons on a scrolling panel: each visible
    ''' group gets a bold header button that toggles Expanded, and each visible item of an expanded
    ''' group gets a button that raises ItemClick with that item. Once items and groups are attached
    ''' to a bar, setting their text, image, visibility or expansion, or adding one, disposes and
    ''' recreates every child button; between BeginInit and EndInit nothing is rebuilt, and EndInit
    ''' does a single rebuild. Before each rebuild, images from the current layout's references fill
    ''' items that have none, with the item's group link cleared while the image is set so that this
    ''' does not start another rebuild. OnLayout stacks the buttons top to bottom, with items
    ''' indented past the headers and an extra 8-pixel gap before every header but the first.
    ''' </summary>
    Public Enum Office2007ColorScheme
        Black
    End Enum

    Public Class ItemEventArgs
        Inherits EventArgs
        Public Sub New(item As ExplorerBarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As ExplorerBarItem
    End Class

    Public Delegate Sub ItemEventHandler(sender As Object, e As ItemEventArgs)

    Public Class ExplorerBarItem
        Private _text As String = ""
        Private _image As Image
        Private _visible As Boolean = True
        Friend Group As ExplorerBarGroup

        Public Property Key As String

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                Changed()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        Private Sub Changed()
            If Group IsNot Nothing AndAlso Group.Bar IsNot Nothing Then Group.Bar.Rebuild()
        End Sub
    End Class

    Public Class ExplorerBarItemCollection
        Inherits ObjectModel.Collection(Of ExplorerBarItem)

        Private ReadOnly _group As ExplorerBarGroup

        Friend Sub New(group As ExplorerBarGroup)
            _group = group
        End Sub

        Public Sub AddRange(items As ExplorerBarItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As ExplorerBarItem)
            MyBase.InsertItem(index, item)
            item.Group = _group
            If _group.Bar IsNot Nothing Then _group.Bar.Rebuild()
        End Sub
    End Class

    Public Class ExplorerBarGroup
        Private _text As String = ""
        Private _visible As Boolean = True
        Private _expanded As Boolean = True
        Friend Bar As ExplorerBar

        Public Sub New()
            Items = New ExplorerBarItemCollection(Me)
        End Sub

        Public Property Key As String
        Public ReadOnly Property Items As ExplorerBarItemCollection

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If Bar IsNot Nothing Then Bar.Rebuild()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Bar IsNot Nothing Then Bar.Rebuild()
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(value As Boolean)
                _expanded = value
                If Bar IsNot Nothing Then Bar.Rebuild()
            End Set
        End Property
    End Class

    Public Class ExplorerBarGroupCollection
        Inherits ObjectModel.Collection(Of ExplorerBarGroup)

        Private ReadOnly _bar As ExplorerBar

        Friend Sub New(bar As ExplorerBar)
            _bar = bar
        End Sub

        Public Sub AddRange(groups As ExplorerBarGroup())
            For Each g In groups
                Add(g)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As ExplorerBarGroup)
            MyBase.InsertItem(index, item)
            item.Bar = _bar
            _bar.Rebuild()
        End Sub
    End Class

    ''' <summary>
    ''' A saved look of the bar. Its references whose path reads
    ''' "ExplorerBar.Groups.GroupN.Items.ItemM.Image" give the images of the items.
    ''' </summary>
    Public Class ExplorerBarLayout
        Public Property Key As String
        Public Property IsCurrentLayout As Boolean
        Public ReadOnly Property LayoutReferences As New List(Of JanusLayoutReference)
    End Class

    Public Class StateStyles
        Public ReadOnly Property FormatStyle As New FormatStyle
    End Class

    Public Class ExplorerBar
        Inherits Panel
        Implements ISupportInitialize

        Private _initializing As Boolean

        Public Sub New()
            Groups = New ExplorerBarGroupCollection(Me)
            AutoScroll = True
            BackColor = Color.FromArgb(214, 223, 247)
        End Sub

        Public ReadOnly Property Groups As ExplorerBarGroupCollection
        Public ReadOnly Property Layouts As New List(Of ExplorerBarLayout)
        Public ReadOnly Property GroupsStateStyles As New StateStyles
        Public ReadOnly Property SpecialGroupsStateStyles As New StateStyles
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyleManager As VisualStyleManager

        Public Event ItemClick As ItemEventHandler

        ''' <summary>Creates again the header and item buttons of the visible groups.</summary>
        Friend Sub Rebuild()
            If _initializing Then Return
            ApplyLayoutImages()
            SuspendLayout()
            For Each c As Control In Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            Controls.Clear()
            For Each g In Groups
                If Not g.Visible Then Continue For
                Dim header As New Button With {.Text = g.Text, .Tag = g, .FlatStyle = FlatStyle.Flat, .TextAlign = ContentAlignment.MiddleLeft,
                    .Height = 26, .Font = New Font(Font, FontStyle.Bold), .BackColor = Color.FromArgb(198, 214, 242),
                    .ForeColor = If(GroupsStateStyles.FormatStyle.ForeColor.IsEmpty, Color.FromArgb(33, 66, 131), GroupsStateStyles.FormatStyle.ForeColor)}
                header.FlatAppearance.BorderSize = 0
                AddHandler header.Click, Sub() g.Expanded = Not g.Expanded
                Controls.Add(header)
                If Not g.Expanded Then Continue For
                For Each it In g.Items
                    If Not it.Visible Then Continue For
                    Dim b As New Button With {.Text = it.Text, .Tag = it, .Image = it.Image, .FlatStyle = FlatStyle.Flat,
                        .TextAlign = ContentAlignment.MiddleLeft, .ImageAlign = ContentAlignment.MiddleLeft,
                        .TextImageRelation = TextImageRelation.ImageBeforeText, .Height = 24, .BackColor = Color.White,
                        .ForeColor = ForeColor}
                    b.FlatAppearance.BorderSize = 0
                    Dim item = it
                    AddHandler b.Click, Sub() RaiseEvent ItemClick(Me, New ItemEventArgs(item))
                    Controls.Add(b)
                Next
            Next
            ResumeLayout()
            PerformLayout()
        End Sub

        Private Sub ApplyLayoutImages()
            Dim current = Layouts.FirstOrDefault(Function(l) l.IsCurrentLayout)
            If current Is Nothing Then Return
            For Each r In current.LayoutReferences
                Dim m = System.Text.RegularExpressions.Regex.Match(If(r.Path, ""), "^ExplorerBar\.Groups\.Group(\d+)\.Items\.Item(\d+)\.Image$")
                Dim img = TryCast(r.Instance, Image)
                If Not m.Success OrElse img Is Nothing Then Continue For
                Dim gi = CInt(m.Groups(1).Value), ii = CInt(m.Groups(2).Value)
                If gi < Groups.Count AndAlso ii < Groups(gi).Items.Count AndAlso Groups(gi).Items(ii).Image Is Nothing Then
                    Groups(gi).Items(ii).Group = Nothing
                    Groups(gi).Items(ii).Image = img
                    Groups(gi).Items(ii).Group = Groups(gi)
                End If
            Next
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim y = AutoScrollPosition.Y + 6
            Dim w = ClientSize.Width - 12
            For Each c As Control In Controls
                Dim isHeader = TypeOf c.Tag Is ExplorerBarGroup
                If isHeader AndAlso y > AutoScrollPosition.Y + 6 Then y += 8
                c.SetBounds(If(isHeader, 6, 10), y, If(isHeader, w, w - 4), c.Height)
                y += c.Height
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Rebuild()
        End Sub
    End Class

End Namespace
