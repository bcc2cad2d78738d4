<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBICCalc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.lblDescription = New Infragistics.Win.Misc.UltraLabel()
        Me.txtIBAN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnGetIban = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtBLZ = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        CType(Me.txtIBAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBLZ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnCancel.Location = New System.Drawing.Point(224, 93)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 33)
        Me.btnCancel.TabIndex = 24
        Me.btnCancel.Text = "Abbruch"
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblDescription
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Appearance = Appearance2
        Me.lblDescription.Location = New System.Drawing.Point(2, 57)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(126, 17)
        Me.lblDescription.TabIndex = 23
        Me.lblDescription.Text = "BIC"
        '
        'txtIBAN
        '
        Appearance3.BackColor = System.Drawing.Color.DarkOrange
        Me.txtIBAN.Appearance = Appearance3
        Me.txtIBAN.BackColor = System.Drawing.Color.DarkOrange
        Me.txtIBAN.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.txtIBAN.Location = New System.Drawing.Point(134, 53)
        Me.txtIBAN.MaxLength = 70
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.ReadOnly = True
        Me.txtIBAN.Size = New System.Drawing.Size(189, 21)
        Me.txtIBAN.TabIndex = 22
        Me.txtIBAN.TabStop = False
        '
        'btnGetIban
        '
        Me.btnGetIban.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnGetIban.Enabled = False
        Me.btnGetIban.Location = New System.Drawing.Point(132, 93)
        Me.btnGetIban.Name = "btnGetIban"
        Me.btnGetIban.Size = New System.Drawing.Size(86, 33)
        Me.btnGetIban.TabIndex = 21
        Me.btnGetIban.Text = "BIC übernehmen"
        Me.btnGetIban.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Appearance = Appearance4
        Me.UltraLabel1.Location = New System.Drawing.Point(2, 16)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(126, 17)
        Me.UltraLabel1.TabIndex = 20
        Me.UltraLabel1.Text = "Bankleitzahl"
        '
        'txtBLZ
        '
        Me.txtBLZ.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.txtBLZ.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.txtBLZ.Location = New System.Drawing.Point(134, 12)
        Me.txtBLZ.MaxLength = 8
        Me.txtBLZ.Name = "txtBLZ"
        Me.txtBLZ.Size = New System.Drawing.Size(358, 21)
        Me.txtBLZ.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.txtBLZ.TabIndex = 0
        '
        'frmBICCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(495, 138)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtBLZ)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtIBAN)
        Me.Controls.Add(Me.btnGetIban)
        Me.Controls.Add(Me.UltraLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmBICCalc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BIC ermitteln"
        CType(Me.txtIBAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBLZ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblDescription As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtIBAN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnGetIban As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtBLZ As Infragistics.Win.UltraWinEditors.UltraComboEditor
End Class
