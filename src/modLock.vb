''' <summary>
''' The licence state shown in the status bar; frmRegistrierung sets it, setButtons shows it.
''' </summary>
Module modLock
    Public statusText As String = String.Empty
End Module
