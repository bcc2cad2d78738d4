<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfoVelvoVo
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfoVelvoVo))
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.PictureBox2 = New System.Windows.Forms.PictureBox()
    Me.lblText = New Infragistics.Win.Misc.UltraLabel()
    Me.lblBeschreibung = New Infragistics.Win.Misc.UltraLabel()
    Me.lblVersion = New Infragistics.Win.Misc.UltraLabel()
    Me.lblLink = New Infragistics.Win.Misc.UltraLabel()
    Me.btnClose = New Infragistics.Win.Misc.UltraButton()
    Me.txtAdresse = New Infragistics.Win.Misc.UltraLabel()
    Me.lblReg = New Infragistics.Win.Misc.UltraLabel()
    Me.lblMail = New Infragistics.Win.Misc.UltraLabel()
    Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
    Me.lblCR = New Infragistics.Win.Misc.UltraLabel()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'PictureBox2
    '
    Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
    Me.PictureBox2.Location = New System.Drawing.Point(17, 3)
    Me.PictureBox2.Name = "PictureBox2"
    Me.PictureBox2.Size = New System.Drawing.Size(239, 119)
    Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.PictureBox2.TabIndex = 4
    Me.PictureBox2.TabStop = False
    '
    'lblText
    '
    Appearance3.FontData.BoldAsString = "True"
    Appearance3.FontData.Name = "Verdana"
    Appearance3.FontData.SizeInPoints = 15.0!
    Appearance3.TextHAlignAsString = "Center"
    Me.lblText.Appearance = Appearance3
    Me.lblText.Location = New System.Drawing.Point(48, 124)
    Me.lblText.Name = "lblText"
    Me.lblText.Size = New System.Drawing.Size(173, 26)
    Me.lblText.TabIndex = 5
    Me.lblText.Text = "-"
    '
    'lblBeschreibung
    '
    Appearance4.FontData.BoldAsString = "True"
    Appearance4.FontData.Name = "Verdana"
    Appearance4.FontData.SizeInPoints = 11.0!
    Appearance4.TextHAlignAsString = "Center"
    Me.lblBeschreibung.Appearance = Appearance4
    Me.lblBeschreibung.AutoSize = True
    Me.lblBeschreibung.Location = New System.Drawing.Point(13, 152)
    Me.lblBeschreibung.Name = "lblBeschreibung"
    Me.lblBeschreibung.Size = New System.Drawing.Size(13, 20)
    Me.lblBeschreibung.TabIndex = 6
    Me.lblBeschreibung.Text = "-"
    '
    'lblVersion
    '
    Appearance7.FontData.BoldAsString = "True"
    Appearance7.FontData.Name = "Verdana"
    Appearance7.FontData.SizeInPoints = 8.0!
    Appearance7.TextHAlignAsString = "Center"
    Me.lblVersion.Appearance = Appearance7
    Me.lblVersion.Location = New System.Drawing.Point(8, 176)
    Me.lblVersion.Name = "lblVersion"
    Me.lblVersion.Size = New System.Drawing.Size(253, 30)
    Me.lblVersion.TabIndex = 7
    Me.lblVersion.Text = "Version "
    '
    'lblLink
    '
    Appearance8.FontData.BoldAsString = "True"
    Appearance8.FontData.Name = "Verdana"
    Appearance8.FontData.SizeInPoints = 8.0!
    Appearance8.TextHAlignAsString = "Center"
    Me.lblLink.Appearance = Appearance8
    Me.lblLink.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Appearance1.FontData.BoldAsString = "True"
    Appearance1.FontData.Name = "Verdana"
    Appearance1.FontData.SizeInPoints = 8.0!
    Appearance1.ForeColor = System.Drawing.Color.Tomato
    Me.lblLink.HotTrackAppearance = Appearance1
    Me.lblLink.Location = New System.Drawing.Point(31, 328)
    Me.lblLink.Name = "lblLink"
    Me.lblLink.Size = New System.Drawing.Size(210, 18)
    Me.lblLink.TabIndex = 10
    Me.lblLink.Text = "www.beispiel-software.example"
    Me.lblLink.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    '
    'btnClose
    '
    Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
    Me.btnClose.Location = New System.Drawing.Point(91, 387)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(91, 33)
    Me.btnClose.TabIndex = 11
    Me.btnClose.Text = "Schliessen"
    '
    'txtAdresse
    '
    Appearance2.FontData.BoldAsString = "False"
    Appearance2.FontData.Name = "Verdana"
    Appearance2.FontData.SizeInPoints = 10.0!
    Appearance2.TextHAlignAsString = "Center"
    Me.txtAdresse.Appearance = Appearance2
    Me.txtAdresse.Location = New System.Drawing.Point(8, 211)
    Me.txtAdresse.Name = "txtAdresse"
    Me.txtAdresse.Size = New System.Drawing.Size(257, 111)
    Me.txtAdresse.TabIndex = 12
    Me.txtAdresse.Text = "Version "
    '
    'lblReg
    '
    Appearance6.BackColor = System.Drawing.Color.WhiteSmoke
    Appearance6.FontData.BoldAsString = "False"
    Appearance6.FontData.Name = "Verdana"
    Appearance6.FontData.SizeInPoints = 8.0!
    Appearance6.TextHAlignAsString = "Center"
    Me.lblReg.Appearance = Appearance6
    Me.lblReg.Location = New System.Drawing.Point(8, 424)
    Me.lblReg.Name = "lblReg"
    Me.lblReg.Size = New System.Drawing.Size(257, 81)
    Me.lblReg.TabIndex = 14
    Me.lblReg.Text = "Version "
    '
    'lblMail
    '
    Appearance5.FontData.BoldAsString = "True"
    Appearance5.FontData.Name = "Verdana"
    Appearance5.FontData.SizeInPoints = 8.0!
    Appearance5.TextHAlignAsString = "Center"
    Me.lblMail.Appearance = Appearance5
    Me.lblMail.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Appearance9.FontData.BoldAsString = "True"
    Appearance9.FontData.Name = "Verdana"
    Appearance9.FontData.SizeInPoints = 8.0!
    Appearance9.ForeColor = System.Drawing.Color.Tomato
    Me.lblMail.HotTrackAppearance = Appearance9
    Me.lblMail.Location = New System.Drawing.Point(31, 344)
    Me.lblMail.Name = "lblMail"
    Me.lblMail.Size = New System.Drawing.Size(210, 18)
    Me.lblMail.TabIndex = 15
    Me.lblMail.Text = "info@beispiel-software.example"
    Me.lblMail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    '
    'UltraLabel3
    '
    Appearance10.FontData.BoldAsString = "True"
    Appearance10.FontData.Name = "Verdana"
    Appearance10.FontData.SizeInPoints = 7.0!
    Appearance10.ForeColor = System.Drawing.Color.Tomato
    Appearance10.TextHAlignAsString = "Center"
    Me.UltraLabel3.Appearance = Appearance10
    Me.UltraLabel3.Location = New System.Drawing.Point(10, 367)
    Me.UltraLabel3.Name = "UltraLabel3"
    Me.UltraLabel3.Size = New System.Drawing.Size(253, 20)
    Me.UltraLabel3.TabIndex = 16
    Me.UltraLabel3.Text = "Individuelle Softwareentwicklung nach Maß"
    '
    'lblCR
    '
    Appearance11.FontData.BoldAsString = "True"
    Appearance11.FontData.Name = "Verdana"
    Appearance11.FontData.SizeInPoints = 7.0!
    Appearance11.ForeColor = System.Drawing.Color.DimGray
    Appearance11.TextHAlignAsString = "Center"
    Me.lblCR.Appearance = Appearance11
    Me.lblCR.Location = New System.Drawing.Point(10, 511)
    Me.lblCR.Name = "lblCR"
    Me.lblCR.Size = New System.Drawing.Size(253, 20)
    Me.lblCR.TabIndex = 17
    Me.lblCR.Text = "-"
    '
    'frmInfoVelvoVo
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.LightGray
    Me.ClientSize = New System.Drawing.Size(273, 531)
    Me.ControlBox = False
    Me.Controls.Add(Me.lblCR)
    Me.Controls.Add(Me.UltraLabel3)
    Me.Controls.Add(Me.lblMail)
    Me.Controls.Add(Me.lblReg)
    Me.Controls.Add(Me.txtAdresse)
    Me.Controls.Add(Me.btnClose)
    Me.Controls.Add(Me.lblLink)
    Me.Controls.Add(Me.lblVersion)
    Me.Controls.Add(Me.lblBeschreibung)
    Me.Controls.Add(Me.lblText)
    Me.Controls.Add(Me.PictureBox2)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.KeyPreview = True
    Me.Name = "frmInfoVelvoVo"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "VelvoVo Computer"
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents PictureBox2 As PictureBox
  Private WithEvents lblText As Infragistics.Win.Misc.UltraLabel
  Private WithEvents lblBeschreibung As Infragistics.Win.Misc.UltraLabel
  Private WithEvents lblVersion As Infragistics.Win.Misc.UltraLabel
  Private WithEvents lblLink As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
  Private WithEvents txtAdresse As Infragistics.Win.Misc.UltraLabel
  Private WithEvents lblReg As Infragistics.Win.Misc.UltraLabel
  Private WithEvents lblMail As Infragistics.Win.Misc.UltraLabel
  Private WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
  Private WithEvents lblCR As Infragistics.Win.Misc.UltraLabel
End Class
