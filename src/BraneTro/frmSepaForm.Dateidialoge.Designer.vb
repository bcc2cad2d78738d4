Namespace BraneTro
Partial Class frmSepaForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog

End Class
End Namespace
