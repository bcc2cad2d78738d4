<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSepaForm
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
        Me.mainMenu = New System.Windows.Forms.MenuStrip()
        Me.fileTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.newTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.openTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.saveTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.exitTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.mainMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainMenu
        '
        Me.mainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.fileTool})
        Me.mainMenu.Location = New System.Drawing.Point(0, 0)
        Me.mainMenu.Name = "mainMenu"
        Me.mainMenu.Size = New System.Drawing.Size(866, 24)
        Me.mainMenu.TabIndex = 0
        Me.mainMenu.Text = "MenuStrip1"
        '
        'fileTool
        '
        Me.fileTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.newTool, Me.openTool, Me.saveTool, Me.ToolStripSeparator1, Me.exitTool})
        Me.fileTool.Name = "fileTool"
        Me.fileTool.Size = New System.Drawing.Size(46, 20)
        Me.fileTool.Text = "Datei"
        '
        'newTool
        '
        Me.newTool.Name = "newTool"
        Me.newTool.Size = New System.Drawing.Size(152, 22)
        Me.newTool.Text = "Neu"
        '
        'openTool
        '
        Me.openTool.Name = "openTool"
        Me.openTool.Size = New System.Drawing.Size(152, 22)
        Me.openTool.Text = "Öffnen"
        '
        'saveTool
        '
        Me.saveTool.Name = "saveTool"
        Me.saveTool.Size = New System.Drawing.Size(152, 22)
        Me.saveTool.Text = "Sichern"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'exitTool
        '
        Me.exitTool.Name = "exitTool"
        Me.exitTool.Size = New System.Drawing.Size(152, 22)
        Me.exitTool.Text = "Beenden"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "xml"
        Me.OpenFileDialog.Filter = "XML files|*.xml|All file|*.*"
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.Filter = "XML files|*.xml|All file|*.*"
        '
        'frmSepaForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(866, 602)
        Me.Controls.Add(Me.mainMenu)
        Me.MainMenuStrip = Me.mainMenu
        Me.Name = "frmSepaForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BraneTro - XML Editor für SEPA Dateien"
        Me.mainMenu.ResumeLayout(False)
        Me.mainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents fileTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents newTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents openTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents saveTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents exitTool As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
End Class
