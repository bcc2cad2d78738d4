''' <summary>
''' Constructor runs InitializeComponent so the form's controls exist before use.
''' </summary>
Friend Class frmSepaForm

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
