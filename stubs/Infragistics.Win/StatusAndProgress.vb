' Stand-in for the Infragistics WinForms controls, which no package registry serves (see README.md).
' Written from how BraneTro's forms use them, with only the members they use. This file: the status
' bar with its panels (Infragistics.Win.UltraWinStatusBar) and the progress bar
' (Infragistics.Win.UltraWinProgressBar), both painted by hand.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinStatusBar

''' <summary>
''' Paints a status bar of side-by-side panels and a progress bar by hand, each repainting through
''' Invalidate when its data changes. Adding a panel to the bar's collection sets its Owner, so
''' later Text changes repaint that bar. On paint each panel is measured as its text width plus 10,
''' at least 40; Spring panels split what the others leave, also at least 40, so a 500-wide bar with
''' panels of 100 and 60 gives two Spring panels 170 each. The progress bar throws for values
''' outside Minimum to Maximum, fills that share and shows it as a percentage for "[Formatted]".
''' </summary>
Public Enum PanelSizingMode
    [Default] = 0
    Automatic = 1
    Spring = 3
End Enum

Public Class UltraStatusPanel
    Private m_text As String = ""
    Friend Owner As UltraStatusBar
    Public Property Key As String = ""
    Public Property Appearance As New Appearance()
    Public Property BorderStyle As UIElementBorderStyle
    Public Property SizingMode As PanelSizingMode

    ''' <summary>Setting it repaints the bar, with any change made to the Appearance before.</summary>
    Public Property Text As String
        Get
            Return m_text
        End Get
        Set(value As String)
            m_text = If(value, "")
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Set
    End Property
End Class

''' <summary>The panels, found by index or by key (case-insensitive).</summary>
Public Class StatusPanelsCollection
    Inherits Collection(Of UltraStatusPanel)
    Private ReadOnly m_owner As UltraStatusBar

    Friend Sub New(owner As UltraStatusBar)
        m_owner = owner
    End Sub

    Default Public Overloads ReadOnly Property Item(key As String) As UltraStatusPanel
        Get
            Dim p As UltraStatusPanel = Me.FirstOrDefault(Function(x) String.Equals(x.Key, key, StringComparison.OrdinalIgnoreCase))
            If p Is Nothing Then Throw New ArgumentException("No panel has the key '" & key & "'.")
            Return p
        End Get
    End Property

    Public Sub AddRange(panels As UltraStatusPanel())
        For Each p As UltraStatusPanel In panels
            Add(p)
        Next
    End Sub

    Protected Overrides Sub InsertItem(index As Integer, item As UltraStatusPanel)
        MyBase.InsertItem(index, item)
        item.Owner = m_owner
        m_owner.Invalidate()
    End Sub
End Class

''' <summary>
''' Docked at the bottom; panels side by side, an Automatic one as wide as its text, a Spring one
''' taking the rest.
''' </summary>
Public Class UltraStatusBar
    Inherits Control
    Implements ISupportInitialize

    Public Sub New()
        Panels = New StatusPanelsCollection(Me)
        Dock = DockStyle.Bottom
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.Selectable, False)
    End Sub

    Public ReadOnly Property Panels As StatusPanelsCollection
    Public Property Appearance As New Appearance()

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.Clear(BackColor)
        Appearance.Fill(g, ClientRectangle, Color.Empty)
        Dim widths As Integer() = Panels.Select(Function(p) Math.Max(40, TextRenderer.MeasureText(p.Text, Font).Width + 10)).ToArray()
        Dim springs As Integer = Panels.Where(Function(p) p.SizingMode = PanelSizingMode.Spring).Count()
        Dim rest As Integer = Width - Enumerable.Range(0, Panels.Count).Where(Function(i) Panels(i).SizingMode <> PanelSizingMode.Spring).Sum(Function(i) widths(i))
        Dim x As Integer = 0
        For i As Integer = 0 To Panels.Count - 1
            Dim p As UltraStatusPanel = Panels(i)
            If p.SizingMode = PanelSizingMode.Spring Then widths(i) = Math.Max(40, rest \ springs)
            Dim r As New Rectangle(x, 1, widths(i) - 2, Height - 2)
            p.Appearance.Fill(g, r, Color.Empty)
            If p.BorderStyle <> UIElementBorderStyle.Default Then ControlPaint.DrawBorder(g, r, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis
            If p.Appearance.TextHAlign = HAlign.Right Then flags = flags Or TextFormatFlags.Right
            If p.Appearance.TextHAlign = HAlign.Center Then flags = flags Or TextFormatFlags.HorizontalCenter
            TextRenderer.DrawText(g, p.Text, Font, Rectangle.Inflate(r, -3, 0), If(p.Appearance.ForeColor.IsEmpty, ForeColor, p.Appearance.ForeColor), flags)
            x += widths(i)
        Next
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

End Namespace

Namespace Infragistics.Win.UltraWinProgressBar

Public Enum ProgressBarStyle
    [Default] = 0
    Continuous = 1
End Enum

''' <summary>A painted bar with its Text in the middle; "[Formatted]" in it stands for the percentage.</summary>
Public Class UltraProgressBar
    Inherits Control
    Private m_value As Integer

    Public Sub New()
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.Selectable, False)
    End Sub

    Public Property Minimum As Integer = 0
    Public Property Maximum As Integer = 100
    Public Property Style As ProgressBarStyle

    Public Property Value As Integer
        Get
            Return m_value
        End Get
        Set(value As Integer)
            If value < Minimum OrElse value > Maximum Then Throw New ArgumentOutOfRangeException("Value", value, "Value must lie between Minimum and Maximum.")
            m_value = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.Clear(SystemColors.Window)
        Dim part As Double = Math.Max(0, Math.Min(1, (m_value - Minimum) / Math.Max(1, Maximum - Minimum)))
        Appearance.FillRect(g, New Rectangle(1, 1, CInt((Width - 2) * part), Height - 2), Color.FromArgb(120, 190, 90), Color.FromArgb(60, 150, 50), GradientStyle.Vertical)
        ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        TextRenderer.DrawText(g, If(Text, "").Replace("[Formatted]", CInt(part * 100) & " %"), Font, ClientRectangle, ForeColor,
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
    End Sub
End Class

End Namespace
