<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIbanCalc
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
        Dim appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.txtCountryCode = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblKontrol = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtKto = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnGetIban = New Infragistics.Win.Misc.UltraButton()
        Me.txtIBAN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblDescription = New Infragistics.Win.Misc.UltraLabel()
        Me.lblKto = New Infragistics.Win.Misc.UltraLabel()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.txtBLZ = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtBIC = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        CType(Me.txtCountryCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIBAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBLZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBIC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCountryCode
        '
        Me.txtCountryCode.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtCountryCode.Location = New System.Drawing.Point(136, 7)
        Me.txtCountryCode.MaxLength = 4
        Me.txtCountryCode.Name = "txtCountryCode"
        Me.txtCountryCode.Size = New System.Drawing.Size(189, 21)
        Me.txtCountryCode.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.txtCountryCode.TabIndex = 1
        '
        'lblKontrol
        '
        appearance16.BackColor = System.Drawing.Color.Transparent
        Me.lblKontrol.Appearance = appearance16
        Me.lblKontrol.Location = New System.Drawing.Point(4, 11)
        Me.lblKontrol.Name = "lblKontrol"
        Me.lblKontrol.Size = New System.Drawing.Size(126, 17)
        Me.lblKontrol.TabIndex = 10
        Me.lblKontrol.Text = "Ländercode"
        '
        'UltraLabel1
        '
        appearance11.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Appearance = appearance11
        Me.UltraLabel1.Location = New System.Drawing.Point(4, 34)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel1.TabIndex = 11
        Me.UltraLabel1.Text = "Bankleitzahl"
        '
        'txtKto
        '
        Me.txtKto.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtKto.Location = New System.Drawing.Point(136, 53)
        Me.txtKto.MaxLength = 10
        Me.txtKto.Name = "txtKto"
        Me.txtKto.Size = New System.Drawing.Size(189, 21)
        Me.txtKto.TabIndex = 3
        '
        'btnGetIban
        '
        Me.btnGetIban.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnGetIban.Enabled = False
        Me.btnGetIban.Location = New System.Drawing.Point(135, 158)
        Me.btnGetIban.Name = "btnGetIban"
        Me.btnGetIban.Size = New System.Drawing.Size(86, 33)
        Me.btnGetIban.TabIndex = 14
        Me.btnGetIban.Text = "IBAN übernehmen"
        '
        'txtIBAN
        '
        appearance25.BackColor = System.Drawing.Color.DarkOrange
        Me.txtIBAN.Appearance = appearance25
        Me.txtIBAN.BackColor = System.Drawing.Color.DarkOrange
        Me.txtIBAN.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtIBAN.Location = New System.Drawing.Point(136, 97)
        Me.txtIBAN.MaxLength = 70
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.ReadOnly = True
        Me.txtIBAN.Size = New System.Drawing.Size(189, 21)
        Me.txtIBAN.TabIndex = 15
        Me.txtIBAN.TabStop = False
        '
        'lblDescription
        '
        appearance13.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Appearance = appearance13
        Me.lblDescription.Location = New System.Drawing.Point(4, 101)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(126, 17)
        Me.lblDescription.TabIndex = 16
        Me.lblDescription.Text = "IBAN"
        '
        'lblKto
        '
        appearance14.BackColor = System.Drawing.Color.Transparent
        Me.lblKto.Appearance = appearance14
        Me.lblKto.Location = New System.Drawing.Point(4, 57)
        Me.lblKto.Name = "lblKto"
        Me.lblKto.Size = New System.Drawing.Size(126, 17)
        Me.lblKto.TabIndex = 17
        Me.lblKto.Text = "Kontonummer"
        '
        'btnCancel
        '
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnCancel.Location = New System.Drawing.Point(227, 158)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 33)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Abbruch"
        '
        'txtBLZ
        '
        Me.txtBLZ.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.txtBLZ.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtBLZ.Location = New System.Drawing.Point(136, 30)
        Me.txtBLZ.MaxLength = 8
        Me.txtBLZ.Name = "txtBLZ"
        Me.txtBLZ.Size = New System.Drawing.Size(323, 21)
        Me.txtBLZ.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.txtBLZ.TabIndex = 2
        '
        'UltraLabel2
        '
        appearance7.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Appearance = appearance7
        Me.UltraLabel2.Location = New System.Drawing.Point(4, 128)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel2.TabIndex = 25
        Me.UltraLabel2.Text = "BIC"
        '
        'txtBIC
        '
        appearance38.BackColor = System.Drawing.Color.DarkOrange
        Me.txtBIC.Appearance = appearance38
        Me.txtBIC.BackColor = System.Drawing.Color.DarkOrange
        Me.txtBIC.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtBIC.Location = New System.Drawing.Point(136, 124)
        Me.txtBIC.MaxLength = 70
        Me.txtBIC.Name = "txtBIC"
        Me.txtBIC.ReadOnly = True
        Me.txtBIC.Size = New System.Drawing.Size(189, 21)
        Me.txtBIC.TabIndex = 24
        Me.txtBIC.TabStop = False
        '
        'frmIbanCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 203)
        Me.ControlBox = False
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.txtBIC)
        Me.Controls.Add(Me.txtBLZ)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblKto)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtIBAN)
        Me.Controls.Add(Me.btnGetIban)
        Me.Controls.Add(Me.txtKto)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblKontrol)
        Me.Controls.Add(Me.txtCountryCode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmIbanCalc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "IBAN berechnen"
        CType(Me.txtCountryCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIBAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBLZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBIC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCountryCode As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblKontrol As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtKto As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnGetIban As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtIBAN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblDescription As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblKto As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtBLZ As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtBIC As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
