Public Class frmInfoVelvoVo
  'Parameter
  Private mAdresse As String
  Private mLock As sevSoft.sevLock

  Public Sub New(lockData As sevSoft.sevLock)

    ' This call is required by the designer.
    InitializeComponent()
    ' ShowReg reads this during Load, so passing Nothing here makes Load throw at IsRegistered.
    mLock = lockData

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  Private Sub frmInfoVelvoVo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Me.BackColor = Color.White
    Dim myVersion As New Routinen.ProgrammVersion
    'Adresse
    mAdresse = "VelvoVo Computer" & vbCrLf
    mAdresse += "Max Mustermann" & vbCrLf
    mAdresse += "Musterstraße 1" & vbCrLf
    mAdresse += "12345 Musterstadt" & vbCrLf
    mAdresse += "Tel. 0123 4567890" & vbCrLf
    mAdresse += "Fax 0123 4567891" & vbCrLf

    Me.txtAdresse.Text = mAdresse
    'Versionsdaten
    Me.lblVersion.Text = "Version : " & myVersion.Version & vbCrLf & "Release vom " & Format(FileDateTime(Application.ExecutablePath), "dd.MM.yyyy")

    ' These values come from the assembly attributes, not from this form.
    Me.lblText.Text = My.Application.Info.Title
    Me.lblBeschreibung.Text = My.Application.Info.Description
    Me.lblCR.Text = My.Application.Info.Copyright & " VelvoVo Computer"

    ShowReg()

      ' The focus goes to the close button so that its KeyDown handler receives Escape.
      Me.btnClose.Focus()
  End Sub

  '*******************************************************************************************************
  'ShowReg
  '
  'Beschreibung:      Registrationsdaten anzeigen
  '
  'Parameter:         keine
  '
  'Rückgabewert:      keiner
  '
  'Benötigt:          -
  '
  '*******************************************************************************************************
  Private Sub ShowReg()
    ' It starts empty so the += lines below append to a defined string.
    Dim regText As String = String.Empty

      ' A registered lock gives five user-data lines; otherwise the demo notice is the whole text.
      If mLock.IsRegistered = True Then
      With mLock
        regText += .UserData(sevSoft.sevLock.sevLockUserData.Firma) & vbCrLf
        regText += .UserData(sevSoft.sevLock.sevLockUserData.Ansprechpartner) & vbCrLf
        regText += .UserData(sevSoft.sevLock.sevLockUserData.Kundennummer) & vbCrLf
        regText += .UserData(sevSoft.sevLock.sevLockUserData.Telefon) & vbCrLf
        regText += .UserData(sevSoft.sevLock.sevLockUserData.Email) & vbCrLf
      End With
    Else
      regText = "Unregistrierte Demoversion"
    End If

    Me.lblReg.Text = regText

  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

  Private Sub btnClose_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnClose.KeyDown
    If e.KeyCode = Keys.Escape Then
      Me.Close()
    End If

  End Sub

  '*********************************************************************************************************************************
  'Prozedurname:      lblLink_Click
  'Zweck:             Link zur Webseite aufrufen
  '*********************************************************************************************************************************
  Private Sub lblLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLink.Click
    ' Process.Start passes the target to the shell, which opens the default browser.
    System.Diagnostics.Process.Start("www.beispiel-software.example")
  End Sub

  Private Sub lblMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMail.Click
    ' The mailto scheme opens the default mail client.
    System.Diagnostics.Process.Start("mailto:info@beispiel-software.example")
  End Sub

End Class
