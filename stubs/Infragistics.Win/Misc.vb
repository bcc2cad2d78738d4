' Stand-in for the Infragistics WinForms controls, which no package registry serves (see README.md).
' Written from how BraneTro's forms use them, with only the members they use. This file: label,
' button and group box of Infragistics.Win.Misc. Label and button hold no child controls.
Imports System.ComponentModel

Namespace Infragistics.Win.Misc

Public Enum GroupBoxViewStyle
    [Default] = 0
End Enum

Public Enum GroupBoxHeaderPosition
    [Default] = 0
    TopOutsideBorder = 1
End Enum

Public Enum GroupBoxBorderStyle
    [Default] = 0
    None = 4
End Enum

Public Enum GroupBoxCaptionAlignment
    [Default] = 0
    Near = 1
End Enum

''' <summary>
''' A Label whose Appearance sets its colours, font and alignment; with UseHotTracking the
''' HotTrackAppearance's colour and font show while the mouse is on it. Its back colour is
''' transparent unless the Appearance gives one.
''' </summary>
Public Class UltraLabel
    Inherits Label

    Private WithEvents m_app As New Appearance()
    Private m_hot As Boolean
    Private m_userFont As Font

    Public Sub New()
        BackColor = Color.Transparent
    End Sub

    Public Property HotTrackAppearance As New Appearance()
    Public Property UseHotTracking As DefaultableBoolean

    Public Property Appearance As Appearance
        Get
            Return m_app
        End Get
        Set(value As Appearance)
            m_app = value
            ApplyAppearance()
        End Set
    End Property

    ''' <summary>The font given here is the base that the FontData of the Appearance is laid over.</summary>
    Public Overrides Property Font As Font
        Get
            Return MyBase.Font
        End Get
        Set(value As Font)
            m_userFont = value
            ApplyAppearance()
        End Set
    End Property

    Private Sub ApplyAppearance() Handles m_app.Changed
        Dim a As Appearance = m_app
        If a Is Nothing Then Return ' when the base constructor sets the font
        Dim h As Appearance = If(m_hot, HotTrackAppearance, a)
        BackColor = If(a.BackColor.IsEmpty, Color.Transparent, a.BackColor)
        Dim fore As Color = If(h.ForeColor.IsEmpty, a.ForeColor, h.ForeColor)
        If fore.IsEmpty Then ResetForeColor() Else ForeColor = fore
        Dim fd As FontData = If(h.FontData.IsSet, h.FontData, a.FontData)
        If fd.IsSet Then
            MyBase.Font = fd.Apply(If(m_userFont, If(Parent IsNot Nothing, Parent.Font, DefaultFont)))
        ElseIf m_userFont IsNot Nothing Then
            MyBase.Font = m_userFont
        End If
        TextAlign = a.GetContentAlignment(ContentAlignment.TopLeft)
        Invalidate()
    End Sub

    Protected Overrides Sub OnParentChanged(e As EventArgs)
        MyBase.OnParentChanged(e)
        If m_userFont Is Nothing AndAlso m_app.FontData.IsSet Then ApplyAppearance()
    End Sub

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        If Not m_app.BackColor2.IsEmpty Then m_app.Fill(e.Graphics, ClientRectangle, Color.Empty)
    End Sub

    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        MyBase.OnMouseEnter(e)
        If UseHotTracking = DefaultableBoolean.True Then m_hot = True : ApplyAppearance()
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        If m_hot Then m_hot = False : ApplyAppearance()
    End Sub
End Class

''' <summary>
''' A Button that paints itself: Mono's Button leaves out a text higher than the room inside it,
''' as on the 19 pixel high "Lösche Verlauf".
''' </summary>
Public Class UltraButton
    Inherits Button
    Private m_down As Boolean
    Public Property ButtonStyle As UIElementButtonStyle
    Public Property UseOsThemes As DefaultableBoolean

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim r As Rectangle = ClientRectangle
        ControlPaint.DrawButton(e.Graphics, r, If(m_down, ButtonState.Pushed, ButtonState.Normal))
        TextRenderer.DrawText(e.Graphics, Text, Font, r, If(Enabled, ForeColor, SystemColors.GrayText),
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
        If Focused AndAlso ShowFocusCues Then ControlPaint.DrawFocusRectangle(e.Graphics, Rectangle.Inflate(r, -3, -3))
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        m_down = e.Button = MouseButtons.Left
        Invalidate()
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        m_down = False
        Invalidate()
        MyBase.OnMouseUp(e)
    End Sub
End Class

''' <summary>
''' A panel with a header band that shows Text (none while Text is empty) above a content area;
''' children keep the places the designer gives them. Header and content are painted as the
''' background, so transparent children show them.
''' </summary>
Public Class UltraGroupBox
    Inherits Panel
    Implements ISupportInitialize

    Public Sub New()
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
    End Sub

    Public Property Appearance As New Appearance()
    Public Property ContentAreaAppearance As New Appearance()
    Public Property HeaderAppearance As New Appearance()
    Public Property HeaderPosition As GroupBoxHeaderPosition
    Public Property ViewStyle As GroupBoxViewStyle
    Public Shadows Property BorderStyle As GroupBoxBorderStyle
    Public Property CaptionAlignment As GroupBoxCaptionAlignment

    <Browsable(True)>
    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            MyBase.Text = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        Dim g As Graphics = e.Graphics
        Dim r As Rectangle = ClientRectangle
        Dim headerFont As Font = HeaderAppearance.FontData.Apply(Font)
        Dim headerH As Integer = If(Text = "", 0, headerFont.Height + 6)
        Appearance.Fill(g, r, Color.Empty)
        ContentAreaAppearance.Fill(g, New Rectangle(0, headerH, r.Width, r.Height - headerH), Color.Empty)
        If headerH > 0 Then
            Dim hr As New Rectangle(0, 0, r.Width, headerH)
            If HeaderAppearance.BackColor.IsEmpty Then
                Appearance.FillRect(g, hr, Color.White, Color.Gainsboro, GradientStyle.Vertical)
            Else
                HeaderAppearance.Fill(g, hr, Color.Empty)
            End If
            TextRenderer.DrawText(g, Text, headerFont, New Rectangle(4, 0, r.Width - 8, headerH),
                                  If(HeaderAppearance.ForeColor.IsEmpty, ForeColor, HeaderAppearance.ForeColor),
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
            g.DrawLine(SystemPens.ControlDark, 0, headerH - 1, r.Width, headerH - 1)
        End If
        If BorderStyle <> GroupBoxBorderStyle.None Then ControlPaint.DrawBorder(g, r, SystemColors.ControlDark, ButtonBorderStyle.Solid)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

End Namespace
