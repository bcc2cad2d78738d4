<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFehler
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstFehler = New System.Windows.Forms.ListView()
        Me.colFeld = New System.Windows.Forms.ColumnHeader()
        Me.colWert = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'lstFehler
        '
        Me.lstFehler.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFeld, Me.colWert})
        Me.lstFehler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFehler.FullRowSelect = True
        Me.lstFehler.HideSelection = False
        Me.lstFehler.MultiSelect = False
        Me.lstFehler.Name = "lstFehler"
        Me.lstFehler.View = System.Windows.Forms.View.Details
        '
        'colFeld
        '
        Me.colFeld.Text = "Fehler"
        Me.colFeld.Width = 120
        '
        'colWert
        '
        Me.colWert.Text = "Wert"
        Me.colWert.Width = 260
        '
        'frmFehler
        '
        Me.ClientSize = New System.Drawing.Size(400, 300)
        Me.Controls.Add(Me.lstFehler)
        Me.Name = "frmFehler"
        Me.Text = "Fehlerübersicht"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstFehler As System.Windows.Forms.ListView
    Friend WithEvents colFeld As System.Windows.Forms.ColumnHeader
    Friend WithEvents colWert As System.Windows.Forms.ColumnHeader
End Class
