' Stand-in for the Infragistics WinForms controls, which no package registry serves (see README.md).
' Written from how BraneTro's forms use them, with only the members they use. This file: the
' editors of Infragistics.Win.UltraWinEditors. They derive from TextBox, ComboBox and CheckBox, so
' each is itself the control that the forms' walks over Controls test with TypeOf.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinEditors

''' <summary>A button inside the right edge of an editor, shown while Visible.</summary>
Public Class EditorButton
    Private m_visible As Boolean = True
    Friend Owner As TextEditorControlBase
    Public Property Appearance As New Appearance()
    Public Property Text As String = ""

    Public Property Visible As Boolean
        Get
            Return m_visible
        End Get
        Set(value As Boolean)
            m_visible = value
            If Owner IsNot Nothing Then Owner.LayoutButtons()
        End Set
    End Property
End Class

Public Class EditorButtonEventArgs
    Inherits EventArgs
    Public Sub New(button As EditorButton)
        Me.Button = button
    End Sub
    Public ReadOnly Property Button As EditorButton
End Class

Public Class EditorButtonsCollection
    Inherits Collection(Of EditorButton)
    Private ReadOnly m_owner As TextEditorControlBase
    Friend Sub New(owner As TextEditorControlBase)
        m_owner = owner
    End Sub
    Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
        MyBase.InsertItem(index, item)
        item.Owner = m_owner
        m_owner.LayoutButtons()
    End Sub
End Class

''' <summary>The painted child control that shows one EditorButton; it takes no focus.</summary>
Friend Class EditorButtonControl
    Inherits Control
    Private ReadOnly m_button As EditorButton
    Private ReadOnly m_editor As TextEditorControlBase

    Friend Sub New(editor As TextEditorControlBase, button As EditorButton)
        m_editor = editor : m_button = button
        SetStyle(ControlStyles.Selectable, False)
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        Cursor = Cursors.Default
        Dock = DockStyle.Right
        Width = If(button.Text = "", 18, TextRenderer.MeasureText(button.Text, editor.Font).Width + 6)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim r As Rectangle = ClientRectangle
        m_button.Appearance.Fill(e.Graphics, r, SystemColors.Control)
        ControlPaint.DrawBorder(e.Graphics, r, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        Dim img As Image = m_button.Appearance.GetImage(m_editor.ImageList)
        If img IsNot Nothing Then
            Dim s As Integer = Math.Min(16, Math.Min(r.Width, r.Height) - 2)
            e.Graphics.DrawImage(img, New Rectangle((r.Width - s) \ 2, (r.Height - s) \ 2, s, s))
        Else
            TextRenderer.DrawText(e.Graphics, If(m_button.Text = "", "...", m_button.Text), m_editor.Font, r, SystemColors.ControlText,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
        End If
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        m_editor.ButtonClicked(m_button)
    End Sub
End Class

''' <summary>
''' What the text, date and currency editors share: a TextBox with an Appearance, a Value, a
''' ValueChanged event raised once for each real change of the text (by the user or by code, not
''' while the designer initialises), and buttons inside its right edge.
''' </summary>
Public Class TextEditorControlBase
    Inherits TextBox
    Implements ISupportInitialize

    Private WithEvents m_app As Appearance
    Private m_appBack, m_appFore, m_initializing As Boolean
    Private m_lastText As String = ""
    Private ReadOnly m_buttonControls As New List(Of Control)
    Friend DropDownButton As EditorButton

    Public Event ValueChanged As EventHandler
    Public Event EditorButtonClick As EventHandler(Of EditorButtonEventArgs)

    Public Sub New()
        ButtonsRight = New EditorButtonsCollection(Me)
    End Sub

    Public ReadOnly Property ButtonsRight As EditorButtonsCollection
    ''' <summary>Where the buttons' images are looked up by key.</summary>
    Public Property ImageList As ImageList
    Public Property DisplayStyle As EmbeddableElementDisplayStyle

    Public Property Appearance As Appearance
        Get
            If m_app Is Nothing Then m_app = New Appearance()
            Return m_app
        End Get
        Set(value As Appearance)
            m_app = value
            ApplyAppearance()
        End Set
    End Property

    Private Sub ApplyAppearance() Handles m_app.Changed
        Dim a As Appearance = Appearance
        If a.BackColor.A = 255 Then
            BackColor = a.BackColor : m_appBack = True
        ElseIf m_appBack Then
            ResetBackColor() : m_appBack = False
        End If
        If a.ForeColor.A = 255 Then
            ForeColor = a.ForeColor : m_appFore = True
        ElseIf m_appFore Then
            ResetForeColor() : m_appFore = False
        End If
        If a.FontData.IsSet Then Font = a.FontData.Apply(Font)
        SetTextAlign()
    End Sub

    ''' <summary>
    ''' As the Appearance asks, but left while buttons show: Mono's TextBox can't keep its text out
    ''' from under child controls, and right-aligned text would be hidden by the buttons.
    ''' </summary>
    Private Sub SetTextAlign()
        Dim h As HAlign = If(m_buttonControls.Count > 0, HAlign.Left, Appearance.TextHAlign)
        TextAlign = If(h = HAlign.Right, HorizontalAlignment.Right, If(h = HAlign.Center, HorizontalAlignment.Center, HorizontalAlignment.Left))
    End Sub

    ''' <summary>The text; setting Nothing empties it.</summary>
    Public Overridable Property Value As Object
        Get
            Return Text
        End Get
        Set(value As Object)
            Text = If(value Is Nothing OrElse TypeOf value Is DBNull, "", value.ToString())
        End Set
    End Property

    ''' <summary>Makes a child control for each visible button, the first one rightmost.</summary>
    Friend Sub LayoutButtons()
        For Each c As Control In m_buttonControls
            Controls.Remove(c) : c.Dispose()
        Next
        m_buttonControls.Clear()
        Dim wanted As New List(Of EditorButton)
        If DropDownButton IsNot Nothing Then wanted.Add(DropDownButton)
        wanted.AddRange(ButtonsRight.Where(Function(b) b.Visible))
        For i As Integer = wanted.Count - 1 To 0 Step -1
            Dim c As New EditorButtonControl(Me, wanted(i))
            m_buttonControls.Add(c)
            Controls.Add(c)
        Next
        SetTextAlign()
    End Sub

    Friend Sub ButtonClicked(b As EditorButton)
        If b Is DropDownButton Then
            OnDropDownButtonClick()
        Else
            RaiseEvent EditorButtonClick(Me, New EditorButtonEventArgs(b))
        End If
    End Sub

    Friend Overridable Sub OnDropDownButtonClick()
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        Dim t As String = If(MyBase.Text, "")
        If t = m_lastText Then Return
        m_lastText = t
        If Not m_initializing Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        m_initializing = True
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        m_initializing = False
        m_lastText = If(MyBase.Text, "")
    End Sub
End Class

Public Class UltraTextEditor
    Inherits TextEditorControlBase
    Private m_border As UIElementBorderStyle

    Public Shadows Property BorderStyle As UIElementBorderStyle
        Get
            Return m_border
        End Get
        Set(value As UIElementBorderStyle)
            m_border = value
            MyBase.BorderStyle = If(value = UIElementBorderStyle.None, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
        End Set
    End Property
End Class

Public Class UltraCurrencyEditor
    Inherits TextEditorControlBase
End Class

''' <summary>
''' A date (with MaskInput "{longtime}" a time) typed as text. Value gives a Date when the text
''' reads as one, Nothing when it is empty, else the text itself; it takes a Date or a text. Dates
''' get a button that opens a calendar.
''' </summary>
Public Class UltraDateTimeEditor
    Inherits TextEditorControlBase
    Private m_mask As String = ""

    Public Sub New()
        DropDownButton = New EditorButton() With {.Text = ChrW(&H25BC)}
        LayoutButtons()
    End Sub

    Public Property MinDate As Date = Date.MinValue
    Public Property DropDownButtonDisplayStyle As ButtonDisplayStyle

    Public Property MaskInput As String
        Get
            Return m_mask
        End Get
        Set(value As String)
            m_mask = If(value, "")
            If IsTime Then DropDownButton = Nothing : LayoutButtons()
        End Set
    End Property

    Private Function IsTime() As Boolean
        Return m_mask.ToLowerInvariant().Contains("time")
    End Function

    Public Overrides Property Value As Object
        Get
            Dim d As Date
            If Text.Trim() = "" Then Return Nothing
            If Date.TryParse(Text, d) Then Return d
            Return Text
        End Get
        Set(value As Object)
            Dim d As Date
            If value Is Nothing OrElse TypeOf value Is DBNull Then
                Text = ""
            ElseIf TypeOf value Is Date OrElse Date.TryParse(value.ToString(), d) Then
                If TypeOf value Is Date Then d = CDate(value)
                Text = If(IsTime(), d.ToLongTimeString(), d.ToShortDateString())
            Else
                Text = value.ToString()
            End If
        End Set
    End Property

    ''' <summary>The value as a Date; MinDate while the editor holds none.</summary>
    Public Property DateTime As Date
        Get
            Return If(TypeOf Value Is Date, CDate(Value), MinDate)
        End Get
        Set(value As Date)
            Me.Value = value
        End Set
    End Property

    Friend Overrides Sub OnDropDownButtonClick()
        If [ReadOnly] Then Return
        Dim cal As New MonthCalendar() With {.MaxSelectionCount = 1}
        If TypeOf Value Is Date Then cal.SetDate(CDate(Value))
        Dim popup As New ToolStripDropDown() With {.Padding = Padding.Empty}
        popup.Items.Add(New ToolStripControlHost(cal) With {.Margin = Padding.Empty})
        AddHandler cal.DateSelected, Sub(s, e)
                                         Value = e.Start
                                         popup.Close()
                                     End Sub
        popup.Show(Me, New Point(0, Height))
    End Sub
End Class

''' <summary>
''' A drop-down list that also takes typed text; the items keep the order they were added in.
''' Clear empties the value and keeps the items. ValueChanged is raised once for each real change.
''' </summary>
Public Class UltraComboEditor
    Inherits ComboBox
    Implements ISupportInitialize

    Private WithEvents m_app As Appearance
    Private m_initializing As Boolean
    Private m_lastText As String = ""

    Public Event ValueChanged As EventHandler
    Public Event AfterDropDown As EventHandler

    Public Property DisplayStyle As EmbeddableElementDisplayStyle
    Public Property SortStyle As ValueListSortStyle
    Public Shadows Property AutoCompleteMode As Infragistics.Win.AutoCompleteMode

    Public Property Appearance As Appearance
        Get
            If m_app Is Nothing Then m_app = New Appearance()
            Return m_app
        End Get
        Set(value As Appearance)
            m_app = value
            ApplyAppearance()
        End Set
    End Property

    Private Sub ApplyAppearance() Handles m_app.Changed
        If Appearance.BackColor.A = 255 Then BackColor = Appearance.BackColor Else ResetBackColor()
    End Sub

    Public Property DropDownListWidth As Integer
        Get
            Return DropDownWidth
        End Get
        Set(value As Integer)
            If value > 0 Then DropDownWidth = value
        End Set
    End Property

    Public Sub Clear()
        Text = ""
        SelectedIndex = -1
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        CheckValueChanged()
    End Sub

    Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
        MyBase.OnSelectedIndexChanged(e)
        CheckValueChanged()
    End Sub

    Private Sub CheckValueChanged()
        Dim t As String = If(Text, "")
        If t = m_lastText Then Return
        m_lastText = t
        If Not m_initializing Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
    End Sub

    Protected Overrides Sub OnDropDown(e As EventArgs)
        MyBase.OnDropDown(e)
        RaiseEvent AfterDropDown(Me, e)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        m_initializing = True
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        m_initializing = False
        m_lastText = If(Text, "")
    End Sub
End Class

Public Class UltraCheckEditor
    Inherits CheckBox
    Implements ISupportInitialize

    Private m_app As New Appearance()
    Public Property GlyphInfo As Object

    Public Shadows Property Appearance As Appearance
        Get
            Return m_app
        End Get
        Set(a As Appearance)
            m_app = a
            If Not a.BackColor.IsEmpty Then BackColor = a.BackColor
            If Not a.ForeColor.IsEmpty Then ForeColor = a.ForeColor
            TextAlign = a.GetContentAlignment(TextAlign)
        End Set
    End Property

    Public Property BackColorInternal As Color
        Get
            Return BackColor
        End Get
        Set(value As Color)
            BackColor = value
        End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

End Namespace
