' Stand-in for the Infragistics WinForms controls, which no package registry serves (see README.md).
' Written from how BraneTro's forms use them, with only the members they use. This file: the
' Appearance object, its FontData and the shared enums of namespace Infragistics.Win.
Imports System.Drawing.Drawing2D

Namespace Infragistics.Win

Public Enum DefaultableBoolean
    [Default] = 0
    [True] = 1
    [False] = 2
End Enum

Public Enum GradientStyle
    [Default] = 0
    None = 1
    Vertical = 2
    Horizontal = 3
End Enum

Public Enum HAlign
    [Default] = 0
    Left = 1
    Center = 2
    Right = 3
End Enum

Public Enum VAlign
    [Default] = 0
    Top = 1
    Middle = 2
    Bottom = 3
End Enum

Public Enum UIElementBorderStyle
    [Default] = 0
    None = 1
    Solid = 2
End Enum

Public Enum UIElementButtonStyle
    [Default] = 0
    Button = 1
    OfficeXPButton = 2
    VisualStudio2005Button = 3
    WindowsVistaButton = 4
    Office2010BackstageViewButton = 5
End Enum

Public Enum EmbeddableElementDisplayStyle
    [Default] = 0
    Office2007 = 1
    Office2010 = 2
    VisualStudio2005 = 3
End Enum

Public Enum ButtonDisplayStyle
    Always = 0
    OnMouseEnter = 1
End Enum

Public Enum ShowInkButton
    [Default] = 0
End Enum

Public Enum ValueListSortStyle
    None = 0
    Ascending = 1
End Enum

Public Enum AutoCompleteMode
    [Default] = 0
    Suggest = 1
End Enum

''' <summary>Glyph sets a check editor can be given; only a name is kept.</summary>
Public Class UIElementDrawParams
    Public Shared ReadOnly Property Office2013CheckBoxGlyphInfo As Object
        Get
            Return "Office2013CheckBox"
        End Get
    End Property
End Class

''' <summary>Font settings of an Appearance; what is not set comes from the control's font.</summary>
Public Class FontData
    Public Property Name As String
    Public Property SizeInPoints As Single
    ''' <summary>"True", "False" or "Default".</summary>
    Public Property BoldAsString As String = "Default"

    Friend ReadOnly Property IsSet As Boolean
        Get
            Return Not String.IsNullOrEmpty(Name) OrElse SizeInPoints > 0 OrElse Not String.Equals(BoldAsString, "Default", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    ''' <summary>The given font with this data laid over it.</summary>
    Friend Function Apply(baseFont As Font) As Font
        If Not IsSet OrElse baseFont Is Nothing Then Return baseFont
        Dim style As FontStyle = baseFont.Style
        If String.Equals(BoldAsString, "True", StringComparison.OrdinalIgnoreCase) Then style = style Or FontStyle.Bold
        If String.Equals(BoldAsString, "False", StringComparison.OrdinalIgnoreCase) Then style = style And Not FontStyle.Bold
        Return New Font(If(String.IsNullOrEmpty(Name), baseFont.FontFamily.Name, Name),
                        If(SizeInPoints > 0, SizeInPoints, baseFont.SizeInPoints), style, GraphicsUnit.Point)
    End Function
End Class

''' <summary>
''' Colours, font, alignment and image of a control or of a part of one. The forms set everything
''' before they hand an Appearance to a control; afterwards they change only BackColor and
''' ForeColor, which raise Changed, so the control shows them at once.
''' </summary>
Public Class Appearance
    Private m_back, m_fore As Color
    Friend Event Changed As EventHandler

    Public Property BackColor As Color
        Get
            Return m_back
        End Get
        Set(value As Color)
            m_back = value
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property ForeColor As Color
        Get
            Return m_fore
        End Get
        Set(value As Color)
            m_fore = value
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property BackColor2 As Color
    Public Property BackGradientStyle As GradientStyle
    ''' <summary>An Image, or the key or index of an image in the owner's image list.</summary>
    Public Property Image As Object
    Public Property ImageHAlign As HAlign
    Public Property ImageVAlign As VAlign
    Public Property TextHAlignAsString As String = "Default"
    Public Property TextVAlignAsString As String = "Default"
    Public ReadOnly Property FontData As New FontData()

    Friend ReadOnly Property TextHAlign As HAlign
        Get
            Dim h As HAlign
            Return If([Enum].TryParse(TextHAlignAsString, True, h), h, HAlign.Default)
        End Get
    End Property

    Friend ReadOnly Property TextVAlign As VAlign
        Get
            Dim v As VAlign
            Return If([Enum].TryParse(TextVAlignAsString, True, v), v, VAlign.Default)
        End Get
    End Property

    ''' <summary>Fills the rectangle with BackColor (or the fallback), as a gradient when asked.</summary>
    Friend Sub Fill(g As Graphics, r As Rectangle, fallback As Color)
        FillRect(g, r, If(m_back.IsEmpty, fallback, m_back), BackColor2, BackGradientStyle)
    End Sub

    Friend Shared Sub FillRect(g As Graphics, r As Rectangle, c1 As Color, c2 As Color, style As GradientStyle)
        If r.Width <= 0 OrElse r.Height <= 0 OrElse c1.A = 0 Then Return
        If Not c2.IsEmpty AndAlso (style = GradientStyle.Vertical OrElse style = GradientStyle.Horizontal) Then
            Using b As New LinearGradientBrush(r, c1, c2, If(style = GradientStyle.Vertical, LinearGradientMode.Vertical, LinearGradientMode.Horizontal))
                g.FillRectangle(b, r)
            End Using
        Else
            Using b As New SolidBrush(c1)
                g.FillRectangle(b, r)
            End Using
        End If
    End Sub

    ''' <summary>The image itself, or the one its key or index names in the list.</summary>
    Friend Function GetImage(list As ImageList) As Image
        If TypeOf Image Is Image Then Return DirectCast(Image, Image)
        If list Is Nothing Then Return Nothing
        If TypeOf Image Is String AndAlso list.Images.ContainsKey(CStr(Image)) Then Return list.Images(CStr(Image))
        If TypeOf Image Is Integer AndAlso CInt(Image) >= 0 AndAlso CInt(Image) < list.Images.Count Then Return list.Images(CInt(Image))
        Return Nothing
    End Function

    ''' <summary>The text alignment as a ContentAlignment; unset parts are taken from the fallback.</summary>
    Friend Function GetContentAlignment(fallback As ContentAlignment) As ContentAlignment
        Dim f As Integer = CInt(fallback)
        Dim v As Integer = If(f >= 256, 2, If(f >= 16, 1, 0))
        Dim h As Integer = CInt(Math.Log(f >> (4 * v), 2))
        If TextHAlign <> HAlign.Default Then h = CInt(TextHAlign) - 1
        If TextVAlign <> VAlign.Default Then v = CInt(TextVAlign) - 1
        ' Top is 1, 2, 4; Middle 16, 32, 64; Bottom 256, 512, 1024 (left, center, right).
        Return CType((1 << h) << (4 * v), ContentAlignment)
    End Function
End Class

End Namespace
