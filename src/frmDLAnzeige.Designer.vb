<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDLAnzeige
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
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.progBar = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnGO = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtName
        '
        Me.txtName.DisplayStyle = CType(6, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtName.Location = New System.Drawing.Point(12, 39)
        Me.txtName.MaxLength = 10
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(477, 21)
        Me.txtName.TabIndex = 4
        '
        'progBar
        '
        Me.progBar.Location = New System.Drawing.Point(13, 71)
        Me.progBar.Name = "progBar"
        Me.progBar.Size = New System.Drawing.Size(475, 14)
        Me.progBar.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        Me.progBar.TabIndex = 5
        Me.progBar.Text = "[Formatted]"
        '
        'btnCancel
        '
        Me.btnCancel.ButtonStyle = CType(23, Infragistics.Win.UIElementButtonStyle)
        Me.btnCancel.Location = New System.Drawing.Point(253, 95)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 33)
        Me.btnCancel.TabIndex = 26
        Me.btnCancel.Text = "Abbruch"
        '
        'btnGO
        '
        Me.btnGO.ButtonStyle = CType(23, Infragistics.Win.UIElementButtonStyle)
        Me.btnGO.Location = New System.Drawing.Point(161, 95)
        Me.btnGO.Name = "btnGO"
        Me.btnGO.Size = New System.Drawing.Size(86, 33)
        Me.btnGO.TabIndex = 25
        Me.btnGO.Text = "Download starten"
        '
        'frmDLAnzeige
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 140)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnGO)
        Me.Controls.Add(Me.progBar)
        Me.Controls.Add(Me.txtName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDLAnzeige"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Download"
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents progBar As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGO As Infragistics.Win.Misc.UltraButton
End Class
