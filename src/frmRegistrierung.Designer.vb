<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistrierung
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnReadLizenz = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010BackstageViewButton
        Me.btnCancel.Location = New System.Drawing.Point(187, 131)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 33)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Abbruch"
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtName
        '
        Me.txtName.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2010
        Me.txtName.Location = New System.Drawing.Point(88, 18)
        Me.txtName.MaxLength = 0
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(266, 21)
        Me.txtName.TabIndex = 1
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 22)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(70, 15)
        Me.UltraLabel1.TabIndex = 30
        Me.UltraLabel1.Text = "Name"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(12, 52)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(70, 15)
        Me.UltraLabel2.TabIndex = 31
        Me.UltraLabel2.Text = "S/N"
        '
        'txtSN
        '
        Me.txtSN.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2010
        Me.txtSN.Location = New System.Drawing.Point(88, 48)
        Me.txtSN.MaxLength = 27
        Me.txtSN.Name = "txtSN"
        Me.txtSN.Size = New System.Drawing.Size(266, 21)
        Me.txtSN.TabIndex = 2
        '
        'btnReadLizenz
        '
        Me.btnReadLizenz.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010BackstageViewButton
        Me.btnReadLizenz.Location = New System.Drawing.Point(90, 131)
        Me.btnReadLizenz.Name = "btnReadLizenz"
        Me.btnReadLizenz.Size = New System.Drawing.Size(91, 33)
        Me.btnReadLizenz.TabIndex = 3
        Me.btnReadLizenz.Text = "Lizenzdatei einlesen"
        Me.btnReadLizenz.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Verdana"
        Appearance1.FontData.SizeInPoints = 7.5!
        Me.UltraLabel3.Appearance = Appearance1
        Me.UltraLabel3.Location = New System.Drawing.Point(8, 87)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(346, 38)
        Me.UltraLabel3.TabIndex = 34
        Me.UltraLabel3.Text = "Bitte geben Sie den Namen und die Seriennummer (S/N) exakt so ein wie auf der CD Hülle oder Email angegeben !"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "KEY files|*.key|All file|*.*"
        '
        'frmRegistrierung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(362, 172)
        Me.ControlBox = False
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.btnReadLizenz)
        Me.Controls.Add(Me.txtSN)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmRegistrierung"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registrierung"
        Me.TopMost = True
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnReadLizenz As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
End Class
