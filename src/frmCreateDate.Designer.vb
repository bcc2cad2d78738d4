<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateDate
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtDatum = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.btnAbbruch = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtZeit = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        CType(Me.txtDatum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZeit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel2
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.Location = New System.Drawing.Point(12, 12)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(95, 17)
        Me.UltraLabel2.TabIndex = 3
        Me.UltraLabel2.Text = "Datum Erstellung"
        '
        'txtDatum
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.txtDatum.Appearance = Appearance2
        Me.txtDatum.DateTime = New Date(2013, 2, 7, 0, 0, 0, 0)
        Me.txtDatum.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtDatum.Location = New System.Drawing.Point(113, 8)
        Me.txtDatum.MaskInput = "{date}"
        Me.txtDatum.Name = "txtDatum"
        Me.txtDatum.Size = New System.Drawing.Size(117, 21)
        Me.txtDatum.TabIndex = 21
        Me.txtDatum.Value = New Date(2013, 2, 7, 0, 0, 0, 0)
        '
        'btnOK
        '
        Me.btnOK.ButtonStyle = CType(25, Infragistics.Win.UIElementButtonStyle)
        Me.btnOK.Location = New System.Drawing.Point(46, 89)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(70, 22)
        Me.btnOK.TabIndex = 27
        Me.btnOK.Text = "OK"
        Me.btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAbbruch
        '
        Me.btnAbbruch.ButtonStyle = CType(25, Infragistics.Win.UIElementButtonStyle)
        Me.btnAbbruch.Location = New System.Drawing.Point(122, 89)
        Me.btnAbbruch.Name = "btnAbbruch"
        Me.btnAbbruch.Size = New System.Drawing.Size(70, 22)
        Me.btnAbbruch.TabIndex = 28
        Me.btnAbbruch.Text = "Abbruch"
        Me.btnAbbruch.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Appearance = Appearance3
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 35)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(95, 17)
        Me.UltraLabel1.TabIndex = 29
        Me.UltraLabel1.Text = "Uhrzeit Erstellung"
        '
        'txtZeit
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.txtZeit.Appearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        EditorButton1.Appearance = Appearance5
        EditorButton1.Text = "Akt"
        Me.txtZeit.ButtonsRight.Add(EditorButton1)
        Me.txtZeit.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtZeit.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.txtZeit.Location = New System.Drawing.Point(113, 35)
        Me.txtZeit.MaskInput = "{longtime}"
        Me.txtZeit.Name = "txtZeit"
        Me.txtZeit.Size = New System.Drawing.Size(117, 21)
        Me.txtZeit.TabIndex = 30
        '
        'frmCreateDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(239, 128)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtZeit)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.btnAbbruch)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtDatum)
        Me.Controls.Add(Me.UltraLabel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCreateDate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Erstellungsdatum"
        CType(Me.txtDatum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZeit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDatum As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAbbruch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtZeit As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
End Class
