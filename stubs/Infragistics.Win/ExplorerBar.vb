' Stand-in for the Infragistics WinForms controls, which no package registry serves (see README.md).
' Written from how BraneTro's forms use them, with only the members they use. This file: the
' explorer bar of Infragistics.Win.UltraWinExplorerBar, a painted column of groups, each with a
' header and below it either its items or its container control.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinExplorerBar

Public Enum ItemStyle
    [Default] = 0
    Button = 1
End Enum

Public Enum GroupStyle
    [Default] = 0
End Enum

Public Enum UltraExplorerBarViewStyle
    [Default] = 0
End Enum

Public Enum AnimationSpeed
    [Default] = 0
End Enum

Public Class GroupEventArgs
    Inherits EventArgs
    Public Sub New(group As UltraExplorerBarGroup)
        Me.Group = group
    End Sub
    Public ReadOnly Property Group As UltraExplorerBarGroup
End Class

Public Class CancelableGroupEventArgs
    Inherits CancelEventArgs
    Public Sub New(group As UltraExplorerBarGroup)
        Me.Group = group
    End Sub
    Public ReadOnly Property Group As UltraExplorerBarGroup
End Class

Public Class ItemEventArgs
    Inherits EventArgs
    Public Sub New(item As UltraExplorerBarItem)
        Me.Item = item
    End Sub
    Public ReadOnly Property Item As UltraExplorerBarItem
End Class

Public Class ItemAppearances
    Public Property Appearance As New Appearance()
    Public Property ActiveAppearance As New Appearance()
    Public Property Tag As Object
End Class

''' <summary>Settings of an item, and (as a group's ItemSettings) of a group's items.</summary>
Public Class UltraExplorerBarItemSettings
    Private m_enabled As DefaultableBoolean
    Friend Owner As UltraExplorerBarItem
    Public ReadOnly Property AppearancesSmall As New ItemAppearances()
    Public Property ReserveImageSpace As DefaultableBoolean
    Public Property UseDefaultImage As DefaultableBoolean
    Public Property AllowEdit As DefaultableBoolean
    Public Property ShowInkButton As ShowInkButton
    Public Property Style As ItemStyle

    ''' <summary>False greys the item out; it can't be clicked then.</summary>
    Public Property Enabled As DefaultableBoolean
        Get
            Return m_enabled
        End Get
        Set(value As DefaultableBoolean)
            m_enabled = value
            If Owner IsNot Nothing Then Owner.Refresh()
        End Set
    End Property
End Class

''' <summary>Settings of a group, and (as the bar's GroupSettings) of all groups.</summary>
Public Class UltraExplorerBarGroupSettings
    Public Property AllowItemUncheck As DefaultableBoolean
    Public Property ShowExpansionIndicator As DefaultableBoolean
    Public Property BorderStyleItemArea As UIElementBorderStyle
    ''' <summary>Height of the group's container; 0 keeps the container's own height.</summary>
    Public Property ContainerHeight As Integer
    Public Property HeaderButtonStyle As UIElementButtonStyle
    Public Property ShowInkButton As ShowInkButton
    Public Property Style As GroupStyle
End Class

Public Class UltraExplorerBarItem
    Private m_visible As Boolean = True
    Friend Group As UltraExplorerBarGroup
    Public Property Key As String = ""
    Public Property Text As String = ""
    Public Property Tag As Object
    Public Property ToolTipText As String = ""
    Public ReadOnly Property Settings As New UltraExplorerBarItemSettings() With {.Owner = Me}

    Public Property Visible As Boolean
        Get
            Return m_visible
        End Get
        Set(value As Boolean)
            m_visible = value
            Refresh()
        End Set
    End Property

    Friend Sub Refresh()
        If Group IsNot Nothing Then Group.Refresh()
    End Sub
End Class

''' <summary>Items or groups, found by index or by key (case-insensitive); changes show at once.</summary>
Public MustInherit Class ExplorerBarCollection(Of T)
    Inherits Collection(Of T)
    Protected MustOverride Function KeyOf(x As T) As String
    Protected MustOverride Sub Attach(x As T, attached As Boolean)

    Default Public Overloads ReadOnly Property Item(key As String) As T
        Get
            For Each x As T In Me
                If String.Equals(KeyOf(x), key, StringComparison.OrdinalIgnoreCase) Then Return x
            Next
            Throw New ArgumentException("Nothing has the key '" & key & "'.")
        End Get
    End Property

    Public Sub AddRange(xs As T())
        For Each x As T In xs
            Add(x)
        Next
    End Sub

    Protected Overrides Sub InsertItem(index As Integer, x As T)
        MyBase.InsertItem(index, x)
        Attach(x, True)
    End Sub

    Protected Overrides Sub ClearItems()
        Dim xs As T() = Me.ToArray()
        MyBase.ClearItems()
        For Each x As T In xs
            Attach(x, False)
        Next
    End Sub
End Class

Public Class UltraExplorerBarItemsCollection
    Inherits ExplorerBarCollection(Of UltraExplorerBarItem)
    Private ReadOnly m_group As UltraExplorerBarGroup
    Friend Sub New(group As UltraExplorerBarGroup)
        m_group = group
    End Sub
    Protected Overrides Function KeyOf(x As UltraExplorerBarItem) As String
        Return x.Key
    End Function
    Protected Overrides Sub Attach(x As UltraExplorerBarItem, attached As Boolean)
        x.Group = If(attached, m_group, Nothing)
        m_group.Refresh()
    End Sub
End Class

Public Class UltraExplorerBarGroup
    Private m_expanded As Boolean = True
    Friend Bar As UltraExplorerBar
    Public Property Key As String = ""
    Public Property Text As String = ""
    ''' <summary>A control shown in place of the items while the group is expanded.</summary>
    Public Property Container As UltraExplorerBarContainerControl
    Public ReadOnly Property Settings As New UltraExplorerBarGroupSettings()
    ''' <summary>
    ''' Only stored: painting and clicks read each item's own Settings, so these are never applied,
    ''' unlike the real control, where a group's ItemSettings are the defaults for its items.
    ''' </summary>
    Public ReadOnly Property ItemSettings As New UltraExplorerBarItemSettings()
    Public ReadOnly Property Items As UltraExplorerBarItemsCollection

    Public Sub New()
        Items = New UltraExplorerBarItemsCollection(Me)
    End Sub

    Public Property Expanded As Boolean
        Get
            Return m_expanded
        End Get
        Set(value As Boolean)
            m_expanded = value
            Refresh()
        End Set
    End Property

    Friend Sub Refresh()
        If Bar IsNot Nothing Then Bar.RefreshBar()
    End Sub
End Class

Public Class UltraExplorerBarGroupsCollection
    Inherits ExplorerBarCollection(Of UltraExplorerBarGroup)
    Private ReadOnly m_bar As UltraExplorerBar
    Friend Sub New(bar As UltraExplorerBar)
        m_bar = bar
    End Sub
    Protected Overrides Function KeyOf(x As UltraExplorerBarGroup) As String
        Return x.Key
    End Function
    Protected Overrides Sub Attach(x As UltraExplorerBarGroup, attached As Boolean)
        x.Bar = If(attached, m_bar, Nothing)
        m_bar.RefreshBar()
    End Sub
End Class

Public Class UltraExplorerBarContainerControl
    Inherits Panel
End Class

Public Class ExplorerBarMargins
    Public Property Left As Integer
    Public Property Right As Integer
    Public Property Top As Integer
    Public Property Bottom As Integer
End Class

''' <summary>
''' Shows its groups one below the other and scrolls when they don't fit. A click on a header
''' raises GroupClick and opens or closes the group; a click on an enabled item makes it the
''' ActiveItem and raises ItemClick. An item's ToolTipText shows while the mouse is on it.
''' </summary>
Public Class UltraExplorerBar
    Inherits ScrollableControl
    Implements ISupportInitialize

    Private Shared ReadOnly Blue As Color = Color.FromArgb(33, 93, 198), HotBlue As Color = Color.FromArgb(66, 142, 255)
    Private ReadOnly m_rects As New Dictionary(Of Object, Rectangle) ' headers, item areas (by Items), items
    Private ReadOnly m_tip As New ToolTip()
    Private m_active As UltraExplorerBarItem
    Private m_hot As Object
    Private m_inLayout As Boolean

    Public Event GroupClick As EventHandler(Of GroupEventArgs)
    Public Event GroupExpanding As EventHandler(Of CancelableGroupEventArgs)
    Public Event ItemClick As EventHandler(Of ItemEventArgs)

    Public Sub New()
        Groups = New UltraExplorerBarGroupsCollection(Me)
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        BackColor = Color.FromArgb(214, 223, 247)
        AutoScroll = True
    End Sub

    Public ReadOnly Property Groups As UltraExplorerBarGroupsCollection
    ''' <summary>
    ''' Only stored: RefreshBar and OnPaint read each group's own Settings and never fall back to
    ''' these, unlike the real control, where a group takes the bar's GroupSettings wherever its own
    ''' are left at Default.
    ''' </summary>
    Public ReadOnly Property GroupSettings As New UltraExplorerBarGroupSettings()
    Public ReadOnly Property Margins As New ExplorerBarMargins()
    Public Property ImageListSmall As ImageList
    Public Property GroupSpacing As Integer = 5
    ''' <summary>
    ''' AcceptsFocus, AnimationSpeed, BorderStyle, NavigationAllowGroupReorder,
    ''' ShowDefaultContextMenu, UseOsThemes and ViewStyle are only stored here and change nothing in
    ''' layout, painting or input, whereas the real explorer bar uses them for its focus, expansion
    ''' animation, border, group reordering, context menu and visual style.
    ''' </summary>
    Public Property AcceptsFocus As DefaultableBoolean
    Public Property AnimationSpeed As AnimationSpeed
    Public Shadows Property BorderStyle As UIElementBorderStyle
    Public Property NavigationAllowGroupReorder As Boolean
    Public Property ShowDefaultContextMenu As Boolean
    Public Property UseOsThemes As DefaultableBoolean
    Public Property ViewStyle As UltraExplorerBarViewStyle

    ''' <summary>The item clicked last.</summary>
    Public Property ActiveItem As UltraExplorerBarItem
        Get
            Return m_active
        End Get
        Set(value As UltraExplorerBarItem)
            m_active = value
            Invalidate()
        End Set
    End Property

    ''' <summary>Places headers, item areas and items (unscrolled) and the containers, and repaints.</summary>
    Friend Sub RefreshBar()
        If m_inLayout Then Return
        m_inLayout = True
        ' Once more when a scroll bar came or went and changed the width. DisplayRectangle is the
        ' room beside the scroll bar (Mono's ClientSize still includes it).
        For pass As Integer = 1 To 3
            m_rects.Clear()
            Dim x As Integer = Margins.Left, y As Integer = Margins.Top
            Dim w As Integer = Math.Max(20, DisplayRectangle.Width - Margins.Left - Margins.Right)
            For Each g As UltraExplorerBarGroup In Groups
                m_rects(g) = New Rectangle(x, y, w, 25)
                y += 25
                Dim top As Integer = y
                If g.Container IsNot Nothing Then
                    g.Container.Visible = g.Expanded
                    If g.Expanded Then
                        Dim h As Integer = If(g.Settings.ContainerHeight > 0, g.Settings.ContainerHeight, g.Container.Height)
                        g.Container.Bounds = New Rectangle(x + 1, y + 1 + AutoScrollPosition.Y, w - 2, h)
                        y += h + 2
                    End If
                ElseIf g.Expanded Then
                    y += 4
                    For Each it As UltraExplorerBarItem In g.Items.Where(Function(i) i.Visible)
                        m_rects(it) = New Rectangle(x + 6, y, w - 12, 21)
                        y += 21
                    Next
                    y += 4
                End If
                If y > top Then m_rects(g.Items) = New Rectangle(x, top, w, y - top)
                y += GroupSpacing
            Next
            AutoScrollMinSize = New Size(0, y + Margins.Bottom)
            If w = Math.Max(20, DisplayRectangle.Width - Margins.Left - Margins.Right) Then Exit For
        Next
        m_inLayout = False
        Invalidate()
    End Sub

    Protected Overrides Sub OnClientSizeChanged(e As EventArgs)
        MyBase.OnClientSizeChanged(e)
        RefreshBar()
    End Sub

    Protected Overrides Sub OnScroll(se As ScrollEventArgs)
        MyBase.OnScroll(se)
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim gr As Graphics = e.Graphics
        gr.Clear(BackColor)
        gr.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y)
        Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis
        Using bold As New Font(Font, FontStyle.Bold), underline As New Font(Font, FontStyle.Underline), pen As New Pen(Blue)
            For Each g As UltraExplorerBarGroup In Groups.Where(Function(x) m_rects.ContainsKey(x))
                Dim r As Rectangle = m_rects(g)
                Dim c As Color = If(m_hot Is g, HotBlue, Blue)
                Appearance.FillRect(gr, r, Color.White, Color.FromArgb(199, 211, 247), GradientStyle.Horizontal)
                TextRenderer.DrawText(gr, g.Text, bold, New Rectangle(r.X + 8, r.Y, r.Width - 34, r.Height), c, flags)
                If g.Settings.ShowExpansionIndicator <> DefaultableBoolean.False Then
                    ' A circle with a triangle that points up while the group is open.
                    Dim cx As Integer = r.Right - 14, cy As Integer = r.Y + 12, d As Integer = If(g.Expanded, 1, -1)
                    Using b As New SolidBrush(c)
                        gr.FillPolygon(b, {New Point(cx - 4, cy + 2 * d), New Point(cx + 4, cy + 2 * d), New Point(cx, cy - 3 * d)})
                    End Using
                    gr.DrawEllipse(pen, cx - 7, cy - 7, 14, 14)
                End If
                If Not m_rects.ContainsKey(g.Items) Then Continue For
                Using b As New SolidBrush(Color.FromArgb(239, 243, 255))
                    gr.FillRectangle(b, m_rects(g.Items))
                End Using
                For Each it As UltraExplorerBarItem In g.Items.Where(Function(x) m_rects.ContainsKey(x))
                    r = m_rects(it)
                    Dim hot As Boolean = it.Settings.Enabled <> DefaultableBoolean.False AndAlso m_hot Is it
                    If it Is m_active Then gr.FillRectangle(Brushes.White, r)
                    Dim img As Image = it.Settings.AppearancesSmall.Appearance.GetImage(ImageListSmall)
                    If img IsNot Nothing AndAlso it.Settings.Enabled = DefaultableBoolean.False Then
                        Using small As New Bitmap(img, 16, 16)
                            ControlPaint.DrawImageDisabled(gr, small, r.X + 2, r.Y + 2, Color.Transparent)
                        End Using
                    ElseIf img IsNot Nothing Then
                        gr.DrawImage(img, r.X + 2, r.Y + 2, 16, 16)
                    End If
                    c = If(it.Settings.Enabled = DefaultableBoolean.False, SystemColors.GrayText, If(hot, HotBlue, Blue))
                    TextRenderer.DrawText(gr, it.Text, If(hot, underline, Font), New Rectangle(r.X + 22, r.Y, r.Width - 22, r.Height), c, flags)
                Next
            Next
        End Using
        gr.ResetTransform()
        MyBase.OnPaint(e)
    End Sub

    Private Function HitTest(p As Point) As Object
        p.Offset(-AutoScrollPosition.X, -AutoScrollPosition.Y)
        Return m_rects.Where(Function(kv) Not TypeOf kv.Key Is UltraExplorerBarItemsCollection AndAlso kv.Value.Contains(p)).Select(Function(kv) kv.Key).FirstOrDefault()
    End Function

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim hit As Object = HitTest(e.Location)
        If hit Is m_hot Then Return
        m_hot = hit
        Dim it As UltraExplorerBarItem = TryCast(hit, UltraExplorerBarItem)
        Dim clickable As Boolean = TypeOf hit Is UltraExplorerBarGroup OrElse (it IsNot Nothing AndAlso it.Settings.Enabled <> DefaultableBoolean.False)
        Cursor = If(clickable, Cursors.Hand, Cursors.Default)
        If it IsNot Nothing AndAlso it.ToolTipText <> "" Then m_tip.Show(it.ToolTipText, Me, e.X, e.Y + 20, 5000) Else m_tip.Hide(Me)
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        m_hot = Nothing
        m_tip.Hide(Me)
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        If e.Button <> MouseButtons.Left Then Return
        Dim hit As Object = HitTest(e.Location)
        Dim g As UltraExplorerBarGroup = TryCast(hit, UltraExplorerBarGroup)
        Dim it As UltraExplorerBarItem = TryCast(hit, UltraExplorerBarItem)
        If g IsNot Nothing Then
            RaiseEvent GroupClick(Me, New GroupEventArgs(g))
            If IsDisposed OrElse (g.Items.Count = 0 AndAlso g.Container Is Nothing) Then Return
            Dim ce As New CancelableGroupEventArgs(g)
            If Not g.Expanded Then RaiseEvent GroupExpanding(Me, ce)
            If Not ce.Cancel Then g.Expanded = Not g.Expanded
        ElseIf it IsNot Nothing AndAlso it.Settings.Enabled <> DefaultableBoolean.False Then
            ActiveItem = it
            RaiseEvent ItemClick(Me, New ItemEventArgs(it))
        End If
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        RefreshBar()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then m_tip.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

End Namespace
